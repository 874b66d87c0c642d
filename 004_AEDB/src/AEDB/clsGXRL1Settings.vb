' Holds one set of RL1 transmitter settings: transmitter and account numbers, contact details and
' three running counters. It checks them before they are inserted, updated or deleted. String
' properties trim their input and turn Nothing into an empty string, while the Int32 counters are
' stored as given and only range-checked during validation. Insert and update validation run three
' steps in order: lengths and ranges, required contact fields, then the account number format and
' check digit. Each step stops at the first failure and records it through glbError.SetError. The
' Increment methods change the counters in place, wrap them, and return the new value.
Option Explicit On

Namespace AEDB
Friend Class clsGXRL1Settings
    ''' <summary>
    ''' RowID and RL1SettingID are kept as strings and pass validation only when empty or exactly 36
    ''' characters long, the length of a GUID written with hyphens.
    ''' </summary>
    Protected mstrRowID As String
    Protected mstrRL1SettingID As String
    Protected mstrTransmitterNumber As String
    Protected mstrLanguageOfCommunication As String
    Protected mstrContactName As String
    Protected mstrContactAreaCode As String
    Protected mstrContactTelephoneNumber As String
    Protected mstrContactExtensionNumber As String
    Protected mstrContactEmailAddress As String
    ''' <summary>
    ''' A nine-character value: an eight-digit zero-padded base followed by a one-digit remainder.
    ''' IncrementCurrentRL1Number reads the first eight characters back as the base.
    ''' </summary>
    Protected mstrCurrentRL1Number As String
    ''' <summary>
    ''' The parameterless constructor leaves both Int32 counters at 0, below their minimum of 1.
    ''' IsValidForInsertUpdateGen therefore rejects such an object until the counters are set or
    ''' incremented once, which takes 0 to 1.
    ''' </summary>
    Protected mintCurrentRL1NumberXML As Int32
    Protected mintCurrentFileNumber As Int32
    Protected mstrTypeOfTransmitter As String
    Protected mstrAccountNumber As String
    ''' <summary>
    ''' Length limits are in characters, counted after the setters trim. Every minimum is 0, so an
    ''' empty value passes the length checks and only CheckRequired rejects emptiness.
    ''' </summary>
    Friend Const mcintTransmitterNumberMinLength As Int32 = 0
    Friend Const mcintTransmitterNumberMaxLength As Int32 = 8
    Friend Const mcintLanguageOfCommunicationMinLength As Int32 = 0
    Friend Const mcintLanguageOfCommunicationMaxLength As Int32 = 1
    Friend Const mcintContactNameMinLength As Int32 = 0
    Friend Const mcintContactNameMaxLength As Int32 = 22
    Friend Const mcintContactAreaCodeMinLength As Int32 = 0
    Friend Const mcintContactAreaCodeMaxLength As Int32 = 3
    Friend Const mcintContactTelephoneNumberMinLength As Int32 = 0
    Friend Const mcintContactTelephoneNumberMaxLength As Int32 = 8
    Friend Const mcintContactExtensionNumberMinLength As Int32 = 0
    Friend Const mcintContactExtensionNumberMaxLength As Int32 = 5
    Friend Const mcintContactEmailAddressMinLength As Int32 = 0
    Friend Const mcintContactEmailAddressMaxLength As Int32 = 60
    Friend Const mcintCurrentRL1NumberMinLength As Int32 = 0
    Friend Const mcintCurrentRL1NumberMaxLength As Int32 = 9
    ''' <summary>
    ''' These ranges are inclusive. The increment methods wrap to 1 once a counter passes its
    ''' maximum, so incrementing keeps the counters inside these ranges.
    ''' </summary>
    Friend Const mcintCurrentRL1NumberXMLMinValue As Int32 = 1
    Friend Const mcintCurrentRL1NumberXMLMaxValue As Int32 = 999999999
    Friend Const mcintCurrentFileNumberMinValue As Int32 = 1
    Friend Const mcintCurrentFileNumberMaxValue As Int32 = 999
    Friend Const mcintTypeOfTransmitterMinLength As Int32 = 0
    Friend Const mcintTypeOfTransmitterMaxLength As Int32 = 1
    ''' <summary>
    ''' 16 is both the upper limit here and, in CheckAccountNumber, the exact length a non-empty
    ''' account number must have.
    ''' </summary>
    Friend Const mcintAccountNumberMinLength As Int32 = 0
    Friend Const mcintAccountNumberMaxLength As Int32 = 16
    'CodeGen. Properties
    Public Property RowID() As String
        Set(ByVal Value As String)
            ' Every string setter follows this pattern: Nothing becomes an empty string and other
            ' values lose leading and trailing white space, so later length checks count trimmed
            ' characters. Example: " 123 " is stored as "123", three characters long.
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
        Get
            RowID = mstrRowID
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property RL1SettingID() As String
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrRL1SettingID = String.Empty
            Else
                mstrRL1SettingID = Value.Trim
            End If
        End Set
        Get
            RL1SettingID = mstrRL1SettingID
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property TransmitterNumber() As String
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrTransmitterNumber = String.Empty
            Else
                mstrTransmitterNumber = Value.Trim
            End If
        End Set
        Get
            TransmitterNumber = mstrTransmitterNumber
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property LanguageOfCommunication() As String
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrLanguageOfCommunication = String.Empty
            Else
                mstrLanguageOfCommunication = Value.Trim
            End If
        End Set
        Get
            LanguageOfCommunication = mstrLanguageOfCommunication
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property ContactName() As String
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactName = String.Empty
            Else
                mstrContactName = Value.Trim
            End If
        End Set
        Get
            ContactName = mstrContactName
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property ContactAreaCode() As String
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactAreaCode = String.Empty
            Else
                mstrContactAreaCode = Value.Trim
            End If
        End Set
        Get
            ContactAreaCode = mstrContactAreaCode
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property ContactTelephoneNumber() As String
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactTelephoneNumber = String.Empty
            Else
                mstrContactTelephoneNumber = Value.Trim
            End If
        End Set
        Get
            ContactTelephoneNumber = mstrContactTelephoneNumber
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property ContactExtensionNumber() As String
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactExtensionNumber = String.Empty
            Else
                mstrContactExtensionNumber = Value.Trim
            End If
        End Set
        Get
            ContactExtensionNumber = mstrContactExtensionNumber
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property ContactEmailAddress() As String
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactEmailAddress = String.Empty
            Else
                mstrContactEmailAddress = Value.Trim
            End If
        End Set
        Get
            ContactEmailAddress = mstrContactEmailAddress
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property CurrentRL1Number() As String
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCurrentRL1Number = String.Empty
            Else
                mstrCurrentRL1Number = Value.Trim
            End If
        End Set
        Get
            CurrentRL1Number = mstrCurrentRL1Number
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property CurrentRL1NumberXML() As Int32
        Set(ByVal Value As Int32)
            ' There is no range check here; a value outside 1 to 999999999 is stored as given and
            ' is only rejected later by IsValidForInsertUpdateGen.
            mintCurrentRL1NumberXML = Value
        End Set
        Get
            CurrentRL1NumberXML = mintCurrentRL1NumberXML
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property CurrentFileNumber() As Int32
        Set(ByVal Value As Int32)
            ' The value is stored unchecked; IsValidForInsertUpdateGen later requires 1 to 999
            ' inclusive.
            mintCurrentFileNumber = Value
        End Set
        Get
            CurrentFileNumber = mintCurrentFileNumber
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property TypeOfTransmitter() As String
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrTypeOfTransmitter = String.Empty
            Else
                mstrTypeOfTransmitter = Value.Trim
            End If
        End Set
        Get
            TypeOfTransmitter = mstrTypeOfTransmitter
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property AccountNumber() As String
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrAccountNumber = String.Empty
            Else
                mstrAccountNumber = Value.Trim
            End If
        End Set
        Get
            AccountNumber = mstrAccountNumber
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Function IsValidForInsertUpdateGen() As Boolean
        ' Checks run in a fixed order and stop at the first failure. Only that field's error is
        ' recorded through glbError.SetError, and the fields after it are not examined.
        Dim lngMinVal As Int32
        Dim lngMaxVal As Int32

        ' Len of an empty or Nothing string is 0, so an unset key passes. Any length other than 36
        ' is reported as an invalid GUID value; for example, a 32-character GUID written without
        ' hyphens is rejected.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        If Len(mstrRL1SettingID) <> 0 And Len(mstrRL1SettingID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RL1SettingID, "RL1SettingID", "", "")
            Return False
        End If

        If Len(mstrTransmitterNumber) > mcintTransmitterNumberMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.TransmitterNumber, "TransmitterNumber", "", "")
            Return False
        End If

        If Len(mstrTransmitterNumber) < mcintTransmitterNumberMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.TransmitterNumber, "TransmitterNumber", "", "")
            Return False
        End If

        If Len(mstrLanguageOfCommunication) > mcintLanguageOfCommunicationMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.LanguageOfCommunication, "LanguageOfCommunication", "", "")
            Return False
        End If

        If Len(mstrLanguageOfCommunication) < mcintLanguageOfCommunicationMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.LanguageOfCommunication, "LanguageOfCommunication", "", "")
            Return False
        End If

        If Len(mstrContactName) > mcintContactNameMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.ContactName, "ContactName", "", "")
            Return False
        End If

        If Len(mstrContactName) < mcintContactNameMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.ContactName, "ContactName", "", "")
            Return False
        End If

        If Len(mstrContactAreaCode) > mcintContactAreaCodeMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.ContactAreaCode, "ContactAreaCode", "", "")
            Return False
        End If

        If Len(mstrContactAreaCode) < mcintContactAreaCodeMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.ContactAreaCode, "ContactAreaCode", "", "")
            Return False
        End If

        If Len(mstrContactTelephoneNumber) > mcintContactTelephoneNumberMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.ContactTelephoneNumber, "ContactTelephoneNumber", "", "")
            Return False
        End If

        If Len(mstrContactTelephoneNumber) < mcintContactTelephoneNumberMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.ContactTelephoneNumber, "ContactTelephoneNumber", "", "")
            Return False
        End If

        If Len(mstrContactExtensionNumber) > mcintContactExtensionNumberMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.ContactExtensionNumber, "ContactExtensionNumber", "", "")
            Return False
        End If

        If Len(mstrContactExtensionNumber) < mcintContactExtensionNumberMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.ContactExtensionNumber, "ContactExtensionNumber", "", "")
            Return False
        End If

        If Len(mstrContactEmailAddress) > mcintContactEmailAddressMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.ContactEmailAddress, "ContactEmailAddress", "", "")
            Return False
        End If

        If Len(mstrContactEmailAddress) < mcintContactEmailAddressMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.ContactEmailAddress, "ContactEmailAddress", "", "")
            Return False
        End If

        ' CurrentRL1Number is checked only for length here, not for its digits or its remainder
        ' digit.
        If Len(mstrCurrentRL1Number) > mcintCurrentRL1NumberMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.CurrentRL1Number, "CurrentRL1Number", "", "")
            Return False
        End If

        If Len(mstrCurrentRL1Number) < mcintCurrentRL1NumberMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.CurrentRL1Number, "CurrentRL1Number", "", "")
            Return False
        End If

        ' Range failures pass the limits as text along with the error. For example, a counter left
        ' at 0 fails here with the range 1 to 999999999.
        If mintCurrentRL1NumberXML < mcintCurrentRL1NumberXMLMinValue Or mintCurrentRL1NumberXML > mcintCurrentRL1NumberXMLMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.CurrentRL1NumberXML, "CurrentRL1NumberXML", mcintCurrentRL1NumberXMLMinValue.ToString, mcintCurrentRL1NumberXMLMaxValue.ToString)
            Return False
        End If

        If mintCurrentFileNumber < mcintCurrentFileNumberMinValue Or mintCurrentFileNumber > mcintCurrentFileNumberMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.CurrentFileNumber, "CurrentFileNumber", mcintCurrentFileNumberMinValue.ToString, mcintCurrentFileNumberMaxValue.ToString)
            Return False
        End If

        If Len(mstrTypeOfTransmitter) > mcintTypeOfTransmitterMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.TypeOfTransmitter, "TypeOfTransmitter", "", "")
            Return False
        End If

        If Len(mstrTypeOfTransmitter) < mcintTypeOfTransmitterMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.TypeOfTransmitter, "TypeOfTransmitter", "", "")
            Return False
        End If

        If Len(mstrAccountNumber) > mcintAccountNumberMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.AccountNumber, "AccountNumber", "", "")
            Return False
        End If

        If Len(mstrAccountNumber) < mcintAccountNumberMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.AccountNumber, "AccountNumber", "", "")
            Return False
        End If

        Return True
    End Function
    ' -----------------------------------------------------------------
    Protected Function IsValidForDeleteGen() As Boolean
        ' A delete is allowed only when the lookup by RL1SettingID finds a record; otherwise
        ' ForeignRecordMissing is recorded with empty arguments.
        If Not prvGXRL1Settings.Exists(mstrRL1SettingID) Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, "", "", "")
            Return False
        End If
        Return True
    End Function
    ' -----------------------------------------------------------------
    Public Function GetListKey() As String
        ' RL1SettingID is the list key, so an object whose RL1SettingID was never set returns an
        ' empty key.
        Return mstrRL1SettingID
    End Function
    ' -----------------------------------------------------------------
    Public Function Clone() As clsGXRL1Settings
        ' MemberwiseClone makes a shallow copy. Every field here is a String or Int32, and strings
        ' cannot be changed in place, so setting the clone's properties leaves the original as it
        ' was.
        Return MemberwiseClone()
    End Function
    ' -----------------------------------------------------------------
    Public Sub New(ByVal strTransmitterNumber As String, ByVal strLanguageOfCommunication As String, ByVal strContactName As String, ByVal strContactAreaCode As String, ByVal strContactTelephoneNumber As String, ByVal strContactExtensionNumber As String, ByVal strContactEmailAddress As String, ByVal strCurrentRL1Number As String, ByVal intCurrentRL1NumberXML As Int32, ByVal intCurrentFileNumber As Int32, ByVal strTypeOfTransmitter As String, ByVal strAccountNumber As String)
        ' Starts every string at empty, then overwrites all but RowID and RL1SettingID with the
        ' arguments as given. Unlike the setters, this path neither trims nor replaces Nothing.
        ' Len and the = String.Empty comparisons used by the checks still treat Nothing as empty.
        mstrRowID = String.Empty
        mstrRL1SettingID = String.Empty
        mstrTransmitterNumber = String.Empty
        mstrLanguageOfCommunication = String.Empty
        mstrContactName = String.Empty
        mstrContactAreaCode = String.Empty
        mstrContactTelephoneNumber = String.Empty
        mstrContactExtensionNumber = String.Empty
        mstrContactEmailAddress = String.Empty
        mstrCurrentRL1Number = String.Empty
        mstrTypeOfTransmitter = String.Empty
        mstrAccountNumber = String.Empty
        mstrTransmitterNumber = strTransmitterNumber
        mstrLanguageOfCommunication = strLanguageOfCommunication
        mstrContactName = strContactName
        mstrContactAreaCode = strContactAreaCode
        mstrContactTelephoneNumber = strContactTelephoneNumber
        mstrContactExtensionNumber = strContactExtensionNumber
        mstrContactEmailAddress = strContactEmailAddress
        mstrCurrentRL1Number = strCurrentRL1Number
        mintCurrentRL1NumberXML = intCurrentRL1NumberXML
        mintCurrentFileNumber = intCurrentFileNumber
        mstrTypeOfTransmitter = strTypeOfTransmitter
        mstrAccountNumber = strAccountNumber
    End Sub
    ' -----------------------------------------------------------------
    Public Sub New()
        mstrRowID = String.Empty
        mstrRL1SettingID = String.Empty
        mstrTransmitterNumber = String.Empty
        mstrLanguageOfCommunication = String.Empty
        mstrContactName = String.Empty
        mstrContactAreaCode = String.Empty
        mstrContactTelephoneNumber = String.Empty
        mstrContactExtensionNumber = String.Empty
        mstrContactEmailAddress = String.Empty
        mstrCurrentRL1Number = String.Empty
        mstrTypeOfTransmitter = String.Empty
        mstrAccountNumber = String.Empty
    End Sub
    ' -----------------------------------------------------------------
    Public Function IsValidForInsert() As Boolean

        ' Cehck General
        If Not IsValidForInsertUpdateGen() Then
            ' Insert validation runs the general field checks, then the required contact fields,
            ' then the account number. The failing step has already recorded its error, so this
            ' method only reports False.
            Return False
        End If

        ' Check Required
        If Not CheckRequired() Then
            Return False
        End If

        ' Check Account Number
        If Not CheckAccountNumber() Then
            Return False
        End If

        Return True
    End Function
    ' -----------------------------------------------------------------
    Public Function IsValidForUpdate() As Boolean

        ' Cehck General
        If Not IsValidForInsertUpdateGen() Then
            ' Kept in the same order as IsValidForInsert, so an object that fails one fails the
            ' other with the same error.
            Return False
        End If

        ' Check Required
        If Not CheckRequired() Then
            Return False
        End If

        ' Check Account Number
        If Not CheckAccountNumber() Then
            Return False
        End If

        Return True
    End Function
    ' -----------------------------------------------------------------
    Public Function IsValidForDelete() As Boolean
        ' Only the existence check applies; no field other than RL1SettingID is examined before a
        ' delete.
        If Not IsValidForDeleteGen() Then
            Return False
        End If

        Return True
    End Function
    ' -----------------------------------------------------------------
    Public Function IncrementCurrentRL1NumberXML() As Int32
        ' Increments first and returns the new value. Example: 41 becomes 42, and 999999999
        ' becomes 1 rather than passing the maximum.
        mintCurrentRL1NumberXML = mintCurrentRL1NumberXML + 1
        If mintCurrentRL1NumberXML > mcintCurrentRL1NumberXMLMaxValue Then
            mintCurrentRL1NumberXML = 1
        End If

        Return mintCurrentRL1NumberXML
    End Function
    ' -----------------------------------------------------------------
    Public Function IncrementCurrentFileNumber() As Int32
        ' Same wrap rule with a maximum of 999: 998 becomes 999, and 999 becomes 1.
        mintCurrentFileNumber = mintCurrentFileNumber + 1
        If mintCurrentFileNumber > mcintCurrentFileNumberMaxValue Then
            mintCurrentFileNumber = 1
        End If

        Return mintCurrentFileNumber
    End Function
    ' -----------------------------------------------------------------
    Public Function IncrementCurrentRL1Number() As String
        ' Steps through a cycle of 500 bases, 93746 through 94245, each formatted by RL1Mod.
        ' Example: "000937462" yields base 93746, plus 1 gives 93747, stored as "000937473". After
        ' base 94245 the next call restarts at "000937462". A non-empty stored value must begin
        ' with eight digits, or the Substring and Integer conversion throw.
        Dim intRL1Base As Int32
        Dim strCurrentRL1Number As String
        Dim intCheckSumValue As Integer

        ' Initial RL1 Base
        If mstrCurrentRL1Number = String.Empty Then
            ' An empty value starts the cycle at base 93746, which becomes "000937462" because
            ' 93746 Mod 7 is 2.
            mstrCurrentRL1Number = RL1Mod(93746)
        Else
            ' Increment RL1 Base
            strCurrentRL1Number = mstrCurrentRL1Number.Substring(0, 8)
            intRL1Base = CType(strCurrentRL1Number, Integer) + 1

            ' Only the first eight characters were parsed, so the old remainder digit is dropped
            ' and RL1Mod recomputes it for the new base.
            If intRL1Base > 94245 Then
                ' Restart
                mstrCurrentRL1Number = RL1Mod(93746)
            Else
                ' Format RL1 Base with CheckSum
                mstrCurrentRL1Number = RL1Mod(intRL1Base)
            End If
        End If

        ' The new number is both stored in mstrCurrentRL1Number and returned to the caller.
        Return mstrCurrentRL1Number
    End Function
    ' -----------------------------------------------------------------
    Private Function RL1Mod(ByVal intRL1Base As Int32) As String
        ' Builds nine characters: the base zero-padded to eight digits, then base Mod 7 as one
        ' digit from 0 to 6. Example: 94245 gives "00094245" plus 4, giving "000942454", which
        ' fits the 9-character maximum of CurrentRL1Number.
        Dim strRL1Number As String
        strRL1Number = Format(intRL1Base, "00000000")
        strRL1Number &= intRL1Base Mod 7
        Return strRL1Number
    End Function
    ' -----------------------------------------------------------------
    Private Function CheckRequired() As Boolean
        ' Check LanguageOfCommunication
        If LanguageOfCommunication = String.Empty Then
            ' Only these four contact fields are required, checked in this order. Extension,
            ' email, transmitter number, transmitter type and account number may be empty. The
            ' comparison with String.Empty also treats a Nothing left by the parameterized
            ' constructor as empty.
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.LanguageOfCommunication, "", "", "")
            Return False
        End If

        ' Check ContactName
        If ContactName = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.ContactName, "", "", "")
            Return False
        End If

        ' Check AreaCode
        If ContactAreaCode = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.ContactAreaCode, "", "", "")
            Return False
        End If

        ' Check ContactTelephoneNumber
        If ContactTelephoneNumber = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.ContactTelephoneNumber, "", "", "")
            Return False
        End If

        Return True
    End Function
    ' -----------------------------------------------------------------
    Private Function CheckAccountNumber() As Boolean

        ' If Account Number is blank, then it is allowed.
        If AccountNumber <> String.Empty Then

            ' Check Length
            If AccountNumber.Length <> mcintAccountNumberMaxLength Then
                ' A non-empty account number must be exactly 16 characters. This check comes first
                ' so the Substring calls below, which reach index 15, cannot run past the end.
                ' Every format failure records the same ErInvalidPayrollAccountNumberQuebec error.
                glbError.SetError(utlMsgBase.Payroll.ErInvalidPayrollAccountNumberQuebec, menmFields.AccountNumber, "", "", "")
                Return False
            End If

            ' First 10 Numeric
            If Not AccountNumber.Substring(0, 10) Like "[0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9][0-9]" Then
                ' Both the bracket pattern here and "####" below match one decimal digit per
                ' character with Like. Because the first ten characters are proven numeric here,
                ' the Integer conversions in the checksum step cannot fail.
                glbError.SetError(utlMsgBase.Payroll.ErInvalidPayrollAccountNumberQuebec, menmFields.AccountNumber, "", "", "")
                Return False
            End If

            ' 'RS'
            If AccountNumber.Substring(10, 2) <> "RS" Then
                ' The two characters at zero-based indexes 10 and 11 must be the literal letters
                ' RS.
                glbError.SetError(utlMsgBase.Payroll.ErInvalidPayrollAccountNumberQuebec, menmFields.AccountNumber, "", "", "")
                Return False
            End If

            ' Last 4 Numeric
            If Not AccountNumber.Substring(12, 4) Like "####" Then
                ' The final four characters, indexes 12 to 15, must all be digits.
                glbError.SetError(utlMsgBase.Payroll.ErInvalidPayrollAccountNumberQuebec, menmFields.AccountNumber, "", "", "")
                Return False
            End If

            ' Validate ChkSum
            If GetQuebecChecksum(AccountNumber.Substring(0, 9)) <> CType(AccountNumber.Substring(9, 1), Integer) Then
                ' The tenth digit is a check digit for the first nine. Example: for
                ' "1234567892RS0001", GetQuebecChecksum("123456789") returns 2, which matches the
                ' tenth character, so the number passes.
                glbError.SetError(utlMsgBase.Payroll.ErInvalidPayrollAccountNumberQuebec, menmFields.AccountNumber, "", "", "")
                Return False
            End If

        End If

        ' A blank account number reaches here without any format checks and is accepted.
        Return True
    End Function
    ' -----------------------------------------------------------------
    ' Replica of uftGetQuebecChecksum in Transmit.bas from RL1
    Private Function GetQuebecChecksum(ByVal strIdNumber As String) As Integer
        ' Weights the nine digits by 4, 3, 2, 7, 6, 5, 4, 3, 2 and takes the sum Mod 11 as r. A
        ' remainder of 0 gives 1, 1 gives 0, and 2 to 10 give 11 - r, so the result is always one
        ' digit. Example: "123456789" sums to 174, 174 Mod 11 = 9, result 2. The argument needs at
        ' least nine digit characters.
        Dim intCheckSum As Integer = 0

        intCheckSum += CType(strIdNumber.Substring(0, 1), Integer) * 4
        intCheckSum += CType(strIdNumber.Substring(1, 1), Integer) * 3
        intCheckSum += CType(strIdNumber.Substring(2, 1), Integer) * 2
        intCheckSum += CType(strIdNumber.Substring(3, 1), Integer) * 7
        intCheckSum += CType(strIdNumber.Substring(4, 1), Integer) * 6
        intCheckSum += CType(strIdNumber.Substring(5, 1), Integer) * 5
        intCheckSum += CType(strIdNumber.Substring(6, 1), Integer) * 4
        intCheckSum += CType(strIdNumber.Substring(7, 1), Integer) * 3
        intCheckSum += CType(strIdNumber.Substring(8, 1), Integer) * 2

        intCheckSum = intCheckSum Mod 11
        If intCheckSum = 0 Then
            Return 1
        ElseIf intCheckSum = 1 Then
            Return 0
        Else
            Return 11 - intCheckSum
        End If

    End Function
    ' -----------------------------------------------------------------
    Friend Enum menmFields As Int32
        ''' <summary>
        ''' Each member is passed to glbError.SetError as the identifier of the failing field.
        ''' CheckRequired and CheckAccountNumber pass it with empty name text, while
        ''' IsValidForInsertUpdateGen also passes the field name.
        ''' </summary>
        RowID = 618
        RL1SettingID = 619
        TransmitterNumber = 620
        LanguageOfCommunication = 621
        ContactName = 622
        ContactAreaCode = 623
        ContactTelephoneNumber = 624
        ContactExtensionNumber = 625
        ContactEmailAddress = 626
        CurrentRL1Number = 627
        CurrentRL1NumberXML = 628
        CurrentFileNumber = 629
        TypeOfTransmitter = 630
        AccountNumber = 631
    End Enum
    ' -----------------------------------------------------------------
End Class
End Namespace

' Holds one row of RL1 settings in memory: transmitter and contact details, the running RL1 and
' file numbers, a NAICS code and a Section 5 amount. Property setters turn Nothing into an empty
' string and trim it, while the parameterised constructor stores its arguments as given. Callers
' run IsValidForInsert or IsValidForUpdate, which apply the field limits and then the three
' required contact fields; each stops at the first failure after recording one error through
' glbError.SetError. IncrementCurrentRL1Number and CurrentRL1NumberXMLMod both build
' nine-character numbers through RL1Mod: eight zero-padded digits followed by the base modulo 7.
Option Explicit On
Imports System.Data.SqlClient

Friend Class clsGXRL1Settings

#Region "  Class-level declarations (CODE-01J)  "
    Protected mstrRowID As String = String.Empty
    ''' <summary>
    ''' Primary key of the row: GetListKey returns it and IsValidForDeleteGen looks the row up by
    ''' it, not by RowID.
    ''' </summary>
    Protected mstrRL1SettingID As String = String.Empty
    Protected mstrTransmitterNumber As String = String.Empty
    Protected mstrContactName As String = String.Empty
    Protected mstrContactAreaCode As String = String.Empty
    Protected mstrContactTelephoneNumber As String = String.Empty
    Protected mstrContactExtensionNumber As String = String.Empty
    Protected mstrContactEmailAddress As String = String.Empty
    ''' <summary>
    ''' Text form of the RL1 number: eight digits plus the one-digit remainder from RL1Mod, which is
    ''' why its length limit below is nine. Its first eight characters must be digits for
    ''' IncrementCurrentRL1Number to parse them.
    ''' </summary>
    Protected mstrCurrentRL1Number As String = String.Empty
    ''' <summary>
    ''' Integer counterpart of the RL1 number, validated against 1 to 99999999;
    ''' CurrentRL1NumberXMLMod derives its nine-character text on each read.
    ''' </summary>
    Protected mintCurrentRL1NumberXML As Integer
    Protected mintCurrentFileNumber As Integer
    Protected mstrTypeOfTransmitter As String = String.Empty
    ''' <summary>
    ''' Has no initializer, so it stays Nothing until the NAICSCode setter or the constructor
    ''' assigns it; the setter turns Nothing into an empty string.
    ''' </summary>
    Protected mstrNAICSCode As String
    ''' <summary>
    ''' Rounded to four places on set, but validated against the 0 to 99,999,999.99 range and
    ''' against two decimal places.
    ''' </summary>
    Protected mdecSection5Renumeration As Decimal
#End Region

#Region "  Field-size constants (CODE-02A)  "
    ''' <summary>
    ''' Length and value limits for the fields; a minimum length of 0 means the field may be empty
    ''' as far as length goes. Some checks in IsValidForInsertUpdateGen compare against literals of
    ''' the same value (8, 3, 8, 5, 9, 1) instead of these constants, so changing a constant alone
    ''' does not change those checks.
    ''' </summary>
    Friend Const mcintTransmitterNumberMinLength As Integer = 0
    Friend Const mcintTransmitterNumberMaxLength As Integer = 8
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
    Friend Const mcintCurrentRL1NumberMinLength As Integer = 0
    Friend Const mcintCurrentRL1NumberMaxLength As Integer = 9
    Friend Const mcintCurrentRL1NumberXMLMinValue As Integer = 1
    ''' <summary>
    ''' 99999999 is the largest eight-digit number, so for any valid value the eight-digit Format in
    ''' RL1Mod is enough and the result stays at nine characters.
    ''' </summary>
    Friend Const mcintCurrentRL1NumberXMLMaxValue As Integer = 99999999
    Friend Const mcintCurrentFileNumberMinValue As Integer = 1
    Friend Const mcintCurrentFileNumberMaxValue As Integer = 999
    Friend Const mcintTypeOfTransmitterMinLength As Integer = 0
    Friend Const mcintTypeOfTransmitterMaxLength As Integer = 1
    Friend Const mcdecSection5RenumerationMinValue As Decimal = 0D
    Friend Const mcdecSection5RenumerationMaxValue As Decimal = 99999999.99D
#End Region

#Region "  Property procedures (CODE-03A)  "
    ''' <summary>
    ''' Each string setter below follows the same rule: Nothing becomes an empty string and the
    ''' value is trimmed. After a setter has run, its getter never returns Nothing, and stored
    ''' lengths exclude leading and trailing spaces.
    ''' </summary>
    Public Property RowID() As String
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                Value = String.Empty
            End If
            mstrRowID = Value.Trim
        End Set
    End Property
    Public Property RL1SettingID() As String
        Get
            RL1SettingID = mstrRL1SettingID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                Value = String.Empty
            End If
            mstrRL1SettingID = Value.Trim
        End Set
    End Property
    Public Property TransmitterNumber() As String
        Get
            TransmitterNumber = mstrTransmitterNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                Value = String.Empty
            End If
            mstrTransmitterNumber = Value.Trim
        End Set
    End Property
    Public Property ContactName() As String
        Get
            ContactName = mstrContactName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                Value = String.Empty
            End If
            mstrContactName = Value.Trim
        End Set
    End Property
    Public Property ContactAreaCode() As String
        Get
            ContactAreaCode = mstrContactAreaCode
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                Value = String.Empty
            End If
            mstrContactAreaCode = Value.Trim
        End Set
    End Property
    Public Property ContactTelephoneNumber() As String
        Get
            ContactTelephoneNumber = mstrContactTelephoneNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                Value = String.Empty
            End If
            mstrContactTelephoneNumber = Value.Trim
        End Set
    End Property
    Public Property ContactExtensionNumber() As String
        Get
            ContactExtensionNumber = mstrContactExtensionNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                Value = String.Empty
            End If
            mstrContactExtensionNumber = Value.Trim
        End Set
    End Property
    Public Property ContactEmailAddress() As String
        Get
            ContactEmailAddress = mstrContactEmailAddress
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                Value = String.Empty
            End If
            mstrContactEmailAddress = Value.Trim
        End Set
    End Property
    Public Property CurrentRL1Number() As String
        Get
            CurrentRL1Number = mstrCurrentRL1Number
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                Value = String.Empty
            End If
            mstrCurrentRL1Number = Value.Trim
        End Set
    End Property
    Public Property CurrentRL1NumberXML() As Integer
        Get
            ' Stored unchecked; the 1 to 99999999 range is applied later by
            ' IsValidForInsertUpdateGen.
            CurrentRL1NumberXML = mintCurrentRL1NumberXML
        End Get
        Set(ByVal Value As Integer)
            mintCurrentRL1NumberXML = Value
        End Set
    End Property
    Public Property CurrentFileNumber() As Integer
        Get
            ' A default instance holds 0 here, which is below the minimum of 1, so it fails
            ' validation until a file number is set.
            CurrentFileNumber = mintCurrentFileNumber
        End Get
        Set(ByVal Value As Integer)
            mintCurrentFileNumber = Value
        End Set
    End Property
    Public Property TypeOfTransmitter() As String
        Get
            TypeOfTransmitter = mstrTypeOfTransmitter
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                Value = String.Empty
            End If
            mstrTypeOfTransmitter = Value.Trim
        End Set
    End Property
    Public Property NAICSCode() As String
        Get
            NAICSCode = mstrNAICSCode
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then
                strValue = String.Empty
            End If
            mstrNAICSCode = strValue.Trim
        End Set
    End Property
    Public Property Section5Renumeration() As Decimal
        Get
            Section5Renumeration = mdecSection5Renumeration
        End Get
        Set(ByVal Value As Decimal)
            ' Math.Round uses banker's rounding by default: 12.34567 is stored as 12.3457, and
            ' 0.00005 becomes 0.0000 because the digit before the midpoint is even. The value is
            ' later handed to utlCmn.CheckDecimals with 2 during validation.
            mdecSection5Renumeration = Math.Round(Value, 4)
        End Set
    End Property
#End Region

#Region "  Field names as enums (CODE-02C)  "
    ''' <summary>
    ''' Field identifiers passed as the second argument of glbError.SetError in the validation
    ''' checks below.
    ''' </summary>
    Friend Enum menmFields
        RowID = 650
        RL1SettingID = 651
        TransmitterNumber = 652
        ContactName = 653
        ContactAreaCode = 654
        ContactTelephoneNumber = 655
        ContactExtensionNumber = 656
        ContactEmailAddress = 657
        CurrentRL1Number = 658
        CurrentRL1NumberXML = 659
        CurrentFileNumber = 660
        TypeOfTransmitter = 661
        NAICSCode = 662
        Section5Renumeration = 663
    End Enum
#End Region

#Region "  IsValidForInsertUpdate (CODE-05B)  "
    ''' <summary>
    ''' Checks the fields in declaration order and returns False at the first one out of bounds,
    ''' after recording a single error. Later fields are not examined, so each call reports at most
    ''' one problem. Example: a RowID of four characters fails here even if every other field is
    ''' valid.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        ' This code validates each property against the database field.
        ' Verify RowID
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXRL1Settings.menmFields.RowID,
             "RowID", "", "")

            Return False
        End If
        ' Verify RL1SettingID
        If Len(mstrRL1SettingID) <> 0 And Len(mstrRL1SettingID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXRL1Settings.menmFields.RL1SettingID,
             "RL1SettingID", "", "")

            Return False
        End If
        ' Verify TransmitterNumber
        If Len(mstrTransmitterNumber) > 8 Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXRL1Settings.menmFields.TransmitterNumber,
             "TransmitterNumber", "", "")

            Return False
        ElseIf Len(mstrTransmitterNumber) < 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXRL1Settings.menmFields.TransmitterNumber,
             "TransmitterNumber", "", "")

            Return False
        End If
        ' Verify ContactName
        If Len(mstrContactName) > mcintContactNameMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXRL1Settings.menmFields.ContactName,
             "ContactName", "", "")

            Return False
        ElseIf Len(mstrContactName) < 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXRL1Settings.menmFields.ContactName,
             "ContactName", "", "")

            Return False
        End If
        ' Verify ContactAreaCode
        If Len(mstrContactAreaCode) > 3 Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXRL1Settings.menmFields.ContactAreaCode,
             "ContactAreaCode", "", "")

            Return False
        ElseIf Len(mstrContactAreaCode) < 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXRL1Settings.menmFields.ContactAreaCode,
             "ContactAreaCode", "", "")

            Return False
        End If
        ' Verify ContactTelephoneNumber
        If Len(mstrContactTelephoneNumber) > 8 Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXRL1Settings.menmFields.ContactTelephoneNumber,
             "ContactTelephoneNumber", "", "")

            Return False
        ElseIf Len(mstrContactTelephoneNumber) < 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXRL1Settings.menmFields.ContactTelephoneNumber,
             "ContactTelephoneNumber", "", "")

            Return False
        End If
        ' Verify ContactExtensionNumber
        If Len(mstrContactExtensionNumber) > 5 Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXRL1Settings.menmFields.ContactExtensionNumber,
             "ContactExtensionNumber", "", "")

            Return False
        ElseIf Len(mstrContactExtensionNumber) < 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXRL1Settings.menmFields.ContactExtensionNumber,
             "ContactExtensionNumber", "", "")

            Return False
        End If
        ' Verify ContactEmailAddress
        If Len(mstrContactEmailAddress) > mcintContactEmailAddressMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXRL1Settings.menmFields.ContactEmailAddress,
             "ContactEmailAddress", "", "")

            Return False
        ElseIf Len(mstrContactEmailAddress) < 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXRL1Settings.menmFields.ContactEmailAddress,
             "ContactEmailAddress", "", "")

            Return False
        End If
        ' Verify CurrentRL1Number
        If Len(mstrCurrentRL1Number) > 9 Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXRL1Settings.menmFields.CurrentRL1Number,
             "CurrentRL1Number", "", "")

            Return False
        ElseIf Len(mstrCurrentRL1Number) < 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXRL1Settings.menmFields.CurrentRL1Number,
             "CurrentRL1Number", "", "")

            Return False
        End If
        ' Verify CurrentRL1NumberXML
        If mintCurrentRL1NumberXML < mcintCurrentRL1NumberXMLMinValue Or mintCurrentRL1NumberXML > mcintCurrentRL1NumberXMLMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, clsGXRL1Settings.menmFields.CurrentRL1NumberXML,
             "CurrentRL1NumberXML", mcintCurrentRL1NumberXMLMinValue.ToString, mcintCurrentRL1NumberXMLMaxValue.ToString)

            Return False
        End If
        ' Verify CurrentFileNumber
        If mintCurrentFileNumber < mcintCurrentFileNumberMinValue Or mintCurrentFileNumber > mcintCurrentFileNumberMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, clsGXRL1Settings.menmFields.CurrentFileNumber,
             "CurrentFileNumber", mcintCurrentFileNumberMinValue.ToString, mcintCurrentFileNumberMaxValue.ToString)

            Return False
        End If
        ' Verify TypeOfTransmitter
        If Len(mstrTypeOfTransmitter) > 1 Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXRL1Settings.menmFields.TypeOfTransmitter,
             "TypeOfTransmitter", "", "")

            Return False
        ElseIf Len(mstrTypeOfTransmitter) < 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXRL1Settings.menmFields.TypeOfTransmitter,
             "TypeOfTransmitter", "", "")

            Return False
        End If
        ' Verify NAICSCode
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.NAICSCode, mstrNAICSCode) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, clsGXRL1Settings.menmFields.NAICSCode,
             "NAICSCode", "", "")

            Return False
        End If
        ' Verify Section5Renumeration
        If mdecSection5Renumeration < mcdecSection5RenumerationMinValue Or mdecSection5Renumeration > mcdecSection5RenumerationMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, clsGXRL1Settings.menmFields.Section5Renumeration,
             "Section5Renumeration", mcdecSection5RenumerationMinValue.ToString, mcdecSection5RenumerationMaxValue.ToString)

            Return False
        ElseIf Not utlCmn.CheckDecimals(mdecSection5Renumeration, 2) Then
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, clsGXRL1Settings.menmFields.Section5Renumeration,
             "Section5Renumeration", mcdecSection5RenumerationMinValue.ToString, mcdecSection5RenumerationMaxValue.ToString)

            Return False
        End If
        Return True
    End Function
#End Region

#Region "  IsValidForDelete (CODE-05D)  "
    ''' <summary>
    ''' Delete is allowed only when prvGXRL1Settings finds a row with the current RL1SettingID; no
    ''' field identifier is passed to SetError here.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean
        ' Verify that the row exists
        If Not prvGXRL1Settings.Exists(mstrRL1SettingID) Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, "", "", "")
            Return False
        End If
        Return True
    End Function
#End Region

#Region "  GetListKey (CODE-07A)  "
    Public Function GetListKey() As String
        ' Return the primary key as the list key.
        GetListKey = mstrRL1SettingID
    End Function
#End Region

#Region "  Clone (CODE-07C)  "
    ''' <summary>
    ''' MemberwiseClone makes a shallow copy; every field is a String, Integer or Decimal, so
    ''' changing the copy through its setters leaves the original as it was.
    ''' </summary>
    Public Function Clone() As clsGXRL1Settings
        Return MemberwiseClone()
    End Function
#End Region

#Region "  Constructors (CODE-07D)  "
    ''' <summary>
    ''' Assigns fields directly and bypasses the setters: strings are not trimmed, Nothing stays
    ''' Nothing, Section5Renumeration is not rounded, and RowID and RL1SettingID stay empty.
    ''' Validation still treats Nothing as empty because Len returns 0 for it.
    ''' </summary>
    Public Sub New(ByVal strTransmitterNumber As String, ByVal strContactName As String, ByVal strContactAreaCode As String, ByVal strContactTelephoneNumber As String, ByVal strContactExtensionNumber As String, ByVal strContactEmailAddress As String, ByVal strCurrentRL1Number As String, ByVal intCurrentRL1NumberXML As Integer, ByVal intCurrentFileNumber As Integer, ByVal strTypeOfTransmitter As String, ByVal strNAICSCode As String, ByVal decSection5Renumeration As Decimal)
        mstrTransmitterNumber = strTransmitterNumber
        mstrContactName = strContactName
        mstrContactAreaCode = strContactAreaCode
        mstrContactTelephoneNumber = strContactTelephoneNumber
        mstrContactExtensionNumber = strContactExtensionNumber
        mstrContactEmailAddress = strContactEmailAddress
        mstrCurrentRL1Number = strCurrentRL1Number
        mintCurrentRL1NumberXML = intCurrentRL1NumberXML
        mintCurrentFileNumber = intCurrentFileNumber
        mstrTypeOfTransmitter = strTypeOfTransmitter
        mstrNAICSCode = strNAICSCode
        mdecSection5Renumeration = decSection5Renumeration
    End Sub
    ''' <summary>
    ''' Leaves every field at its initializer. CurrentRL1NumberXML and CurrentFileNumber are 0, so
    ''' this instance fails IsValidForInsert until both are set.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

    ''' <summary>
    ''' Computed on every read from the integer field. For 5 it returns "00000005" followed by 5 Mod
    ''' 7 = 5, giving "000000055".
    ''' </summary>
    Public ReadOnly Property CurrentRL1NumberXMLMod() As String
        Get
            Return RL1Mod(CurrentRL1NumberXML)
        End Get
    End Property

    ''' <summary>
    ''' Range and length checks run first, then CheckRequired; the first failure returns False with
    ''' its error already recorded.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean
        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If
        If Not CheckRequired() Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Applies the same two checks, in the same order, as IsValidForInsert.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean
        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If
        If Not CheckRequired() Then
            Return False
        End If
        Return True
    End Function

    Public Function IsValidForDelete() As Boolean
        If Not IsValidForDeleteGen() Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sets eight zeros with no trailing digit. The next IncrementCurrentRL1Number parses them as 0
    ''' and produces RL1Mod(1) = "000000011".
    ''' </summary>
    Public Sub TestResetCurrentRL1Number()
        mstrCurrentRL1Number = "00000000"
    End Sub

    ''' <summary>
    ''' Advances the RL1 number by one within a fixed band. An empty value starts at RL1Mod(93746),
    ''' and any result above 94245 wraps back to that start. Example: "000937462" parses as 93746,
    ''' becomes 93747 and yields "000937473"; "000942454" gives 94246, which exceeds the limit and
    ''' restarts at "000937462". A value below 93746 is simply incremented, not moved into the band.
    ''' </summary>
    Public Sub IncrementCurrentRL1Number()
        If mstrCurrentRL1Number = String.Empty Then
            mstrCurrentRL1Number = RL1Mod(93746)
            Return
        End If
        ' Only the first eight characters are parsed, which drops the trailing remainder digit. A
        ' non-empty value shorter than eight characters makes Substring throw, and non-digits make
        ' CInt throw.
        Dim intNextNumber As Integer = CInt(mstrCurrentRL1Number.Substring(0, 8)) + 1
        If intNextNumber > 94245 Then
            mstrCurrentRL1Number = RL1Mod(93746)
            Return
        End If
        mstrCurrentRL1Number = RL1Mod(intNextNumber)
    End Sub

    ''' <summary>
    ''' Pads the base to eight digits and appends its remainder modulo 7 as a single digit from 0 to
    ''' 6. Example: 93747 gives "00093747", and 93747 Mod 7 = 3, so the result is "000937473". A
    ''' base above 99999999 would produce more than nine characters.
    ''' </summary>
    Private Function RL1Mod(ByVal intRL1Base As Integer) As String
        Return Format(intRL1Base, "00000000") & CStr(intRL1Base Mod 7)
    End Function

    ''' <summary>
    ''' The three contact fields must be non-empty. VB string equality treats Nothing as equal to
    ''' String.Empty, so unset values fail too. The checks stop at the first missing field.
    ''' </summary>
    Private Function CheckRequired() As Boolean
        If ContactName = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, clsGXRL1Settings.menmFields.ContactName, "", "", "")
            Return False
        End If
        If ContactAreaCode = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, clsGXRL1Settings.menmFields.ContactAreaCode, "", "", "")
            Return False
        End If
        If ContactTelephoneNumber = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, clsGXRL1Settings.menmFields.ContactTelephoneNumber, "", "", "")
            Return False
        End If
        Return True
    End Function

End Class

' Defines four row classes, one per table, that hold a record's field values, check them before
' the record is inserted, updated or deleted, and report the first rule that fails through
' glbError.SetError before returning False. In each class the string setters turn Nothing into an
' empty string and trim the rest. Insert and update run the same rule set,
' IsValidForInsertUpdateGen. Delete instead asks the matching provider whether the keyed row
' exists. The two report-filter classes also load their parent row through a provider's GetByKey,
' both to check the foreign key and to let callers reach the parent.
Namespace AEDB
''' <summary>
''' Holds one repair-log row; its key is TrackingNumber alone, which both the delete check and
''' GetListKey use.
''' </summary>
Friend Class clsGXRepairLog

#Region "UNF Section"

    '******************************************************************************
    '
    'Description:       Class for data table tblGXRepairLog
    '
    'Classes:           clsGXRepairLog
    '******************************************************************************

#Region "Class clsGXRepairLog Declarations"

    'Enums defining field numbers for all fields in all keys in the
    'clsGXRepairLog class.
    '
    'Each enum name is the tagged field name.
    Friend Enum menmFields
        ''' <summary>
        ''' Each value here is the same number that the validation code passes as the field argument
        ''' to glbError.SetError, for example 604 for a RepairedBy failure.
        ''' </summary>
        TrackingNumber = 603
        RepairedBy = 604
        RepairedDate = 605
        Notes = 606
    End Enum

    ''' <summary>
    ''' Validation compares against the literal 1 instead of the Min constants, so changing a Min
    ''' value here does not change which lengths are accepted.
    ''' </summary>
    Friend Const mcintRepairedByMinLength As Integer = 1
    Friend Const mcintRepairedByMaxLength As Integer = 50
    Friend Const mcintNotesMinLength As Integer = 1
    Friend Const mcintNotesMaxLength As Integer = 500

#End Region

#Region "Class clsGXRepairLog Member Variables"

    Protected mintTrackingNumber As Integer
    Protected mstrRepairedBy As String = String.Empty
    ''' <summary>
    ''' Assigning Nothing to a Date gives Date.MinValue, which is year 1. A new object therefore
    ''' fails the 1900 check in IsValidForInsertUpdateGen until RepairedDate is set.
    ''' </summary>
    Protected mdtmRepairedDate As Date = Nothing
    Protected mstrNotes As String = String.Empty

#End Region

#Region "Class clsGXRepairLog Properties"

    Public Property TrackingNumber() As Integer
        Set(ByVal intTrackingNumber As Integer)

            mintTrackingNumber = intTrackingNumber

        End Set
        Get

            Return mintTrackingNumber

        End Get
    End Property

    Public Property RepairedBy() As String
        Set(ByVal strRepairedBy As String)

            ' Length checks run on the stored, trimmed value. Setting "  Smith  " stores "Smith"
            ' (5 characters), and setting Nothing stores an empty string, which fails the
            ' minimum-length rule.
            If strRepairedBy Is Nothing Then
                mstrRepairedBy = String.Empty
            Else
                mstrRepairedBy = strRepairedBy.Trim()
            End If

        End Set
        Get

            Return mstrRepairedBy

        End Get
    End Property

    Public Property RepairedDate() As Date
        Set(ByVal dtmRepairedDate As Date)

            mdtmRepairedDate = dtmRepairedDate

        End Set
        Get

            Return mdtmRepairedDate

        End Get
    End Property

    Public Property Notes() As String
        Set(ByVal strNotes As String)

            If strNotes Is Nothing Then
                mstrNotes = String.Empty
            Else
                mstrNotes = strNotes.Trim()
            End If

        End Set
        Get

            Return mstrNotes

        End Get
    End Property

#End Region

#Region "Class clsGXRepairLog Public Methods"


    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure, so only one error is recorded
    ''' per call. A 51-character RepairedBy gives error 3014, an empty one gives 4751, and the date
    ''' and Notes are not checked in either case.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        If (Len(mstrRepairedBy) > mcintRepairedByMaxLength) Then
            glbError.SetError(3014, 604, "RepairedBy", "", "")
            Return False
        End If

        ' Len returns 0 for Nothing as well as for an empty string. A Nothing that arrived through
        ' the four-argument constructor, which skips the setter, is therefore reported here as too
        ' short.
        If (Len(mstrRepairedBy) < 1) Then
            glbError.SetError(4751, 604, "RepairedBy", "", "")
            Return False
        End If

        ' Any date before 1 January 1900 is rejected, including the Date.MinValue default.
        If (mdtmRepairedDate < #1/1/1900#) Then
            glbError.SetError(3362, 605, "RepairedDate", "", "")
            Return False
        End If

        If (Len(mstrNotes) > mcintNotesMaxLength) Then
            glbError.SetError(3014, 606, "Notes", "", "")
            Return False
        End If

        ' Notes is required: after trimming it must be 1 to 500 characters, so text that is only
        ' whitespace is rejected.
        If (Len(mstrNotes) < 1) Then
            glbError.SetError(4751, 606, "Notes", "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' A delete is allowed only when a row with this TrackingNumber exists, as checked by the
    ''' provider.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        If (Not prvGXRepairLog.Exists(mintTrackingNumber)) Then
            glbError.SetError(3017, "", "", "")
            Return False
        End If

        Return True

    End Function

    Public Function GetListKey() As String

        ' The tracking number as text is the list key, for example 42 gives "42".
        Return CStr(mintTrackingNumber)

    End Function

    Public Function Clone() As clsGXRepairLog

        ' MemberwiseClone makes a shallow copy. For this class that is enough, because all fields
        ' are value types or immutable strings, so editing the clone does not change the original.
        Return CType(Me.MemberwiseClone, clsGXRepairLog)

    End Function

    ''' <summary>
    ''' Assigns the fields directly without going through the property setters, so the strings are
    ''' neither trimmed nor changed from Nothing to empty.
    ''' </summary>
    Public Sub New(ByVal intTrackingNumber As Integer, _
                   ByVal strRepairedBy As String, _
                   ByVal dtmRepairedDate As Date, _
                   ByVal strNotes As String)

        mintTrackingNumber = intTrackingNumber
        mstrRepairedBy = strRepairedBy
        mdtmRepairedDate = dtmRepairedDate
        mstrNotes = strNotes

    End Sub

    Public Sub New()

    End Sub

#End Region

#Region "Class clsGXRepairLog XRds Specific Generated Methods"

    ''' <summary>
    ''' Insert and update enforce exactly the same rules. A rule that should apply to only one of
    ''' them belongs here or in IsValidForUpdate, not in IsValidForInsertUpdateGen.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        If (Not IsValidForInsertUpdateGen()) Then Return False

        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        If (Not IsValidForInsertUpdateGen()) Then Return False

        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        If (Not IsValidForDeleteGen()) Then Return False

        Return True

    End Function

#End Region

#End Region

End Class

''' <summary>
''' Holds one report column visibility setting; delete and the list key both identify the row by
''' ReportColumnSettingID.
''' </summary>
Friend Class clsGXReportColumnSettings

#Region "UNF Section"

    '******************************************************************************
    '
    'Description:       Class for data table tblGXReportColumnSettings
    '
    'Classes:           clsGXReportColumnSettings
    '******************************************************************************

#Region "Class clsGXReportColumnSettings Declarations"

    'Enums defining field numbers for all fields in all keys in the
    'clsGXReportColumnSettings class.
    '
    'Each enum name is the tagged field name.
    Friend Enum menmFields
        RowID = 607
        ReportColumnSettingID = 608
        ReportType = 609
        ColumnName = 610
        IsVisible = 611
    End Enum

    Friend Const mcintColumnNameMinLength As Integer = 1
    Friend Const mcintColumnNameMaxLength As Integer = 50

#End Region

#Region "Class clsGXReportColumnSettings Member Variables"

    ''' <summary>
    ''' Both ID strings start empty. An empty ID passes the insert/update length rule, which
    ''' requires exactly 36 characters only when a value is present.
    ''' </summary>
    Protected mstrRowID As String = String.Empty
    Protected mstrReportColumnSettingID As String = String.Empty
    Protected mintReportType As Integer
    Protected mstrColumnName As String = String.Empty
    Protected mblnIsVisible As Boolean

#End Region

#Region "Class clsGXReportColumnSettings Properties"

    Public Property RowID() As String
        Set(ByVal strRowID As String)

            If strRowID Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = strRowID.Trim()
            End If

        End Set
        Get

            Return mstrRowID

        End Get
    End Property

    Public Property ReportColumnSettingID() As String
        Set(ByVal strReportColumnSettingID As String)

            If strReportColumnSettingID Is Nothing Then
                mstrReportColumnSettingID = String.Empty
            Else
                mstrReportColumnSettingID = strReportColumnSettingID.Trim()
            End If

        End Set
        Get

            Return mstrReportColumnSettingID

        End Get
    End Property

    Public Property ReportType() As Integer
        Set(ByVal intReportType As Integer)

            mintReportType = intReportType

        End Set
        Get

            Return mintReportType

        End Get
    End Property

    ''' <summary>
    ''' ColumnName is trimmed before it is stored, so its 1 to 50 character limit applies to the
    ''' trimmed text.
    ''' </summary>
    Public Property ColumnName() As String
        Set(ByVal strColumnName As String)

            If strColumnName Is Nothing Then
                mstrColumnName = String.Empty
            Else
                mstrColumnName = strColumnName.Trim()
            End If

        End Set
        Get

            Return mstrColumnName

        End Get
    End Property

    Public Property IsVisible() As Boolean
        Set(ByVal blnIsVisible As Boolean)

            mblnIsVisible = blnIsVisible

        End Set
        Get

            Return mblnIsVisible

        End Get
    End Property

#End Region

#Region "Class clsGXReportColumnSettings Public Methods"


    Public Function IsValidForInsertUpdateGen() As Boolean

        ' An empty RowID is allowed; any other length must be exactly 36. For example, a
        ' 35-character value is rejected with 4754.
        If ((Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36)) Then
            glbError.SetError(4754, 607, "RowID", "", "")
            Return False
        End If

        If ((Len(mstrReportColumnSettingID) <> 0) And _
            (Len(mstrReportColumnSettingID) <> 36)) Then
            glbError.SetError(4754, 608, "ReportColumnSettingID", "", "")
            Return False
        End If

        ' ReportType must be one of the values in the Report static list kept by mgrGXStatic; an
        ' unknown number gives 3029.
        If (Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.Report, mintReportType)) Then
            glbError.SetError(3029, 609, "ReportType", "", "")
            Return False
        End If

        If (Len(mstrColumnName) > mcintColumnNameMaxLength) Then
            glbError.SetError(3014, 610, "ColumnName", "", "")
            Return False
        End If

        ' A ColumnName that is empty after trimming gives 4751. The maximum-length check above
        ' runs first, so an over-long name reports 3014 instead.
        If (Len(mstrColumnName) < 1) Then
            glbError.SetError(4751, 610, "ColumnName", "", "")
            Return False
        End If

        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Delete looks up the row by ReportColumnSettingID only. If the ID was never set, the
        ' provider is asked about an empty string.
        If (Not prvGXReportColumnSettings.Exists(mstrReportColumnSettingID)) Then
            glbError.SetError(3017, "", "", "")
            Return False
        End If

        Return True

    End Function

    Public Function GetListKey() As String

        ' Unlike the repair log and the filter classes, the list key here is just the
        ' ReportColumnSettingID string.
        Return mstrReportColumnSettingID

    End Function

    Public Function Clone() As clsGXReportColumnSettings

        Return CType(Me.MemberwiseClone, clsGXReportColumnSettings)

    End Function

    ''' <summary>
    ''' Sets only the non-ID fields. Both IDs stay empty, which the validation accepts, and
    ''' ColumnName is stored without trimming.
    ''' </summary>
    Public Sub New(ByVal intReportType As Integer, _
                   ByVal strColumnName As String, _
                   ByVal blnIsVisible As Boolean)

        mintReportType = intReportType
        mstrColumnName = strColumnName
        mblnIsVisible = blnIsVisible

    End Sub

    Public Sub New()

    End Sub

#End Region

#Region "Class clsGXReportColumnSettings XRds Specific Generated Methods"

    Public Function IsValidForInsert() As Boolean

        If (Not IsValidForInsertUpdateGen()) Then Return False

        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        If (Not IsValidForInsertUpdateGen()) Then Return False

        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        If (Not IsValidForDeleteGen()) Then Return False

        Return True

    End Function

#End Region

#End Region

End Class

''' <summary>
''' Links a report filter to an account. The pair of ReportFilter and AccountID is the key used by
''' the delete check and by GetListKey.
''' </summary>
Friend Class clsGXReportFilterAccounts

#Region "UNF Section"

    '******************************************************************************
    '
    'Description:       Class for data table tblGXReportFilterAccounts
    '
    'Classes:           clsGXReportFilterAccounts
    '******************************************************************************

#Region "Class clsGXReportFilterAccounts Declarations"

    'Enums defining field numbers for all fields in all keys in the
    'clsGXReportFilterAccounts class.
    '
    'Each enum name is the tagged field name.
    Friend Enum menmFields
        RowID = 612
        ReportFilter = 613
        AccountID = 614
    End Enum


#End Region

#Region "Class clsGXReportFilterAccounts Member Variables"

    Protected mstrRowID As String = String.Empty
    Protected mintReportFilter As Integer
    Protected mstrAccountID As String = String.Empty

#End Region

#Region "Class clsGXReportFilterAccounts Properties"

    Public Property RowID() As String
        Set(ByVal strRowID As String)

            If strRowID Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = strRowID.Trim()
            End If

        End Set
        Get

            Return mstrRowID

        End Get
    End Property

    Public Property ReportFilter() As Integer
        Set(ByVal intReportFilter As Integer)

            mintReportFilter = intReportFilter

        End Set
        Get

            Return mintReportFilter

        End Get
    End Property

    Public Property AccountID() As String
        Set(ByVal strAccountID As String)

            If strAccountID Is Nothing Then
                mstrAccountID = String.Empty
            Else
                mstrAccountID = strAccountID.Trim()
            End If

        End Set
        Get

            Return mstrAccountID

        End Get
    End Property

#End Region

#Region "Class clsGXReportFilterAccounts Public Methods"


    Public Function IsValidForInsertUpdateGen() As Boolean

        If ((Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36)) Then
            glbError.SetError(4754, 612, "RowID", "", "")
            Return False
        End If

        ' ReportFilter must exist in the AccountListType static list, not the Report list used by
        ' the column settings class.
        If (Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.AccountListType, mintReportFilter)) Then
            glbError.SetError(3029, 613, "ReportFilter", "", "")
            Return False
        End If

        ' This check alone would let an empty AccountID through. The next check then rejects an
        ' empty value, so together they require exactly 36 characters.
        If ((Len(mstrAccountID) <> 0) And _
            (Len(mstrAccountID) <> 36)) Then
            glbError.SetError(4754, 614, "AccountID", "", "")
            Return False
        End If

        ' Error 3033 is used for a missing AccountID, which differs from the 4754 used for a wrong
        ' length.
        If (mstrAccountID = String.Empty) Then
            glbError.SetError(3033, 614, "AccountID", "", "")
            Return False
        End If

        'Check foreign key rule(s)
        Dim gudtAccount As clsGXAccounts

        ' GetAccount returns Nothing when the provider finds no row for this AccountID, and that
        ' case is reported as a missing parent (3018).
        gudtAccount = GetAccount()

        If (gudtAccount Is Nothing) Then
            'Missing parent key ({0}) in Accounts
            glbError.SetError(3018, 614, "AccountID", "", "")
            Return False
        End If

        'Only accounts of specific class codes can be used
        If (InStr("PDS", gudtAccount.ClassCode) = 0) Then
            glbError.SetError(4764, 614, "AccountID", "", "")
            Return False
        End If

        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' The existence check uses both key parts, so a row with the same AccountID under a
        ' different ReportFilter does not count.
        If (Not prvGXReportFilterAccounts.Exists(mintReportFilter, _
            mstrAccountID)) Then
            glbError.SetError(3017, "", "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns Nothing for an empty AccountID without a provider call; otherwise it returns
    ''' whatever the provider's GetByKey gives for that ID.
    ''' </summary>
    Public Function GetAccount() As clsGXAccounts

        'This function returns a single object from a single row found in a parent table. 
        'Tables are related in a 1:M relationship. 

        If (mstrAccountID = String.Empty) Then Return Nothing

        Return prvGXAccounts.GetByKey(mstrAccountID)

    End Function

    Public Function GetListKey() As String

        ' Joins the two key parts with a comma, for example ReportFilter 3 and AccountID "abc"
        ' give "3,abc".
        Return CStr(mintReportFilter) + "," + mstrAccountID

    End Function

    Public Function Clone() As clsGXReportFilterAccounts

        ' A shallow copy is enough here too, since the fields are an Integer and immutable
        ' strings.
        Return CType(Me.MemberwiseClone, clsGXReportFilterAccounts)

    End Function

    ''' <summary>
    ''' Stores AccountID as given, without trimming, and leaves RowID empty.
    ''' </summary>
    Public Sub New(ByVal intReportFilter As Integer, _
                   ByVal strAccountID As String)

        mintReportFilter = intReportFilter
        mstrAccountID = strAccountID

    End Sub

    Public Sub New()

    End Sub

#End Region

#Region "Class clsGXReportFilterAccounts XRds Specific Generated Methods"

    Public Function IsValidForInsert() As Boolean

        If (Not IsValidForInsertUpdateGen()) Then Return False

        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        If (Not IsValidForInsertUpdateGen()) Then Return False

        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        If (Not IsValidForDeleteGen()) Then Return False

        Return True

    End Function

#End Region

#End Region

End Class

''' <summary>
''' Links a report filter to an enterprise. It follows the account filter class exactly, except that
''' no class-code rule is applied to the parent.
''' </summary>
Friend Class clsGXReportFilterEnterprises

#Region "UNF Section"

    '******************************************************************************
    '
    'Description:       Class for data table tblGXReportFilterEnterprises
    '
    'Classes:           clsGXReportFilterEnterprises
    '******************************************************************************

#Region "Class clsGXReportFilterEnterprises Declarations"

    'Enums defining field numbers for all fields in all keys in the
    'clsGXReportFilterEnterprises class.
    '
    'Each enum name is the tagged field name.
    Friend Enum menmFields
        RowID = 615
        ReportFilter = 616
        EnterpriseID = 617
    End Enum


#End Region

#Region "Class clsGXReportFilterEnterprises Member Variables"

    Protected mstrRowID As String = String.Empty
    Protected mintReportFilter As Integer
    Protected mstrEnterpriseID As String = String.Empty

#End Region

#Region "Class clsGXReportFilterEnterprises Properties"

    Public Property RowID() As String
        Set(ByVal strRowID As String)

            If strRowID Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = strRowID.Trim()
            End If

        End Set
        Get

            Return mstrRowID

        End Get
    End Property

    Public Property ReportFilter() As Integer
        Set(ByVal intReportFilter As Integer)

            mintReportFilter = intReportFilter

        End Set
        Get

            Return mintReportFilter

        End Get
    End Property

    Public Property EnterpriseID() As String
        Set(ByVal strEnterpriseID As String)

            If strEnterpriseID Is Nothing Then
                mstrEnterpriseID = String.Empty
            Else
                mstrEnterpriseID = strEnterpriseID.Trim()
            End If

        End Set
        Get

            Return mstrEnterpriseID

        End Get
    End Property

#End Region

#Region "Class clsGXReportFilterEnterprises Public Methods"


    Public Function IsValidForInsertUpdateGen() As Boolean

        If ((Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36)) Then
            glbError.SetError(4754, 615, "RowID", "", "")
            Return False
        End If

        ' ReportFilter must exist in the EnterpriseListType static list; an unknown value gives
        ' 3029.
        If (Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.EnterpriseListType, mintReportFilter)) Then
            glbError.SetError(3029, 616, "ReportFilter", "", "")
            Return False
        End If

        If ((Len(mstrEnterpriseID) <> 0) And _
            (Len(mstrEnterpriseID) <> 36)) Then
            glbError.SetError(4754, 617, "EnterpriseID", "", "")
            Return False
        End If

        ' An EnterpriseID that passed the length check but is empty is rejected here. A non-empty
        ' ID then goes on to the parent lookup, and if no enterprise row is found the error is
        ' 3018.
        If (mstrEnterpriseID = String.Empty) Then
            glbError.SetError(3033, 617, "EnterpriseID", "", "")
            Return False
        End If

        'Check foreign key rule(s)
        If (GetEnterprise() Is Nothing) Then
            'Missing parent key ({0}) in Enterprises
            glbError.SetError(3018, 617, "EnterpriseID", "", "")
            Return False
        End If

        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' The delete check is keyed on the ReportFilter and EnterpriseID pair, as GetListKey is.
        If (Not prvGXReportFilterEnterprises.Exists(mintReportFilter, _
            mstrEnterpriseID)) Then
            glbError.SetError(3017, "", "", "")
            Return False
        End If

        Return True

    End Function

    Public Function GetEnterprise() As clsGXEnterprises

        'This function returns a single object from a single row found in a parent table. 
        'Tables are related in a 1:M relationship. 

        If (mstrEnterpriseID = String.Empty) Then Return Nothing

        ' This is reached only with a non-empty ID; the result is the provider's row or Nothing.
        Return prvGXEnterprises.GetByKey(mstrEnterpriseID)

    End Function

    Public Function GetListKey() As String

        ' For example, ReportFilter 7 and EnterpriseID "e1" give the key "7,e1".
        Return CStr(mintReportFilter) + "," + mstrEnterpriseID

    End Function

    Public Function Clone() As clsGXReportFilterEnterprises

        Return CType(Me.MemberwiseClone, clsGXReportFilterEnterprises)

    End Function

    ''' <summary>
    ''' Stores EnterpriseID untrimmed; callers that need trimming or Nothing handling should set the
    ''' property instead.
    ''' </summary>
    Public Sub New(ByVal intReportFilter As Integer, _
                   ByVal strEnterpriseID As String)

        mintReportFilter = intReportFilter
        mstrEnterpriseID = strEnterpriseID

    End Sub

    Public Sub New()

    End Sub

#End Region

#Region "Class clsGXReportFilterEnterprises XRds Specific Generated Methods"

    ''' <summary>
    ''' As in the other classes, insert and update share IsValidForInsertUpdateGen, so both go
    ''' through the enterprise parent lookup.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        If (Not IsValidForInsertUpdateGen()) Then Return False

        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        If (Not IsValidForInsertUpdateGen()) Then Return False

        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        If (Not IsValidForDeleteGen()) Then Return False

        Return True

    End Function

#End Region

#End Region

End Class
End Namespace

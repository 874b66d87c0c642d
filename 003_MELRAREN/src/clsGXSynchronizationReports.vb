' Holds one stored synchronisation report: its IDs, the report content as raw bytes and its
' creation date. Validation checks only the two ID lengths and the date, stopping at the first
' failure after recording one error through glbError.SetError. Deletion requires that a row with
' the current SynchronizationReportID already exists.
Option Explicit On
Imports System.Data.SqlClient

Friend Class clsGXSynchronizationReports

#Region "  Class-level declarations (CODE-01J)  "
    Protected mstrRowID As String = String.Empty
    Protected mstrSynchronizationReportID As String = String.Empty
    ''' <summary>
    ''' Not validated and may be Nothing. The setter and the constructor store the array reference,
    ''' so the caller and this object share the same bytes.
    ''' </summary>
    Protected mbytReportData As Byte()
    ''' <summary>
    ''' Nothing for a Date is 1 January 0001, so a default instance fails the DateCreated check
    ''' until a real date is assigned.
    ''' </summary>
    Protected mdtmDateCreated As Date = Nothing
#End Region

#Region "  Field-size constants (CODE-02A)  "
#End Region

#Region "  Property procedures (CODE-03A)  "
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
    Public Property SynchronizationReportID() As String
        Get
            SynchronizationReportID = mstrSynchronizationReportID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                Value = String.Empty
            End If
            mstrSynchronizationReportID = Value.Trim
        End Set
    End Property
    Public Property ReportData() As Byte()
        Get
            ReportData = mbytReportData
        End Get
        Set(ByVal Value As Byte())
            mbytReportData = Value
        End Set
    End Property
    Public Property DateCreated() As Date
        Get
            DateCreated = mdtmDateCreated
        End Get
        Set(ByVal Value As Date)
            mdtmDateCreated = Value
        End Set
    End Property
#End Region

#Region "  Field names as enums (CODE-02C)  "
    Friend Enum menmFields
        RowID = 669
        SynchronizationReportID = 670
        ReportData = 671
        DateCreated = 672
    End Enum
#End Region

#Region "  IsValidForInsertUpdate (CODE-05B)  "
    Public Function IsValidForInsertUpdateGen() As Boolean
        ' This code validates each property against the database field.
        ' Verify RowID
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXSynchronizationReports.menmFields.RowID,
             "RowID", "", "")
            Return False
        End If
        ' Verify SynchronizationReportID
        If Len(mstrSynchronizationReportID) <> 0 And Len(mstrSynchronizationReportID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXSynchronizationReports.menmFields.SynchronizationReportID,
             "SynchronizationReportID", "", "")
            Return False
        End If
        ' Verify DateCreated
        If mdtmDateCreated < #1/1/1900# Then
            glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, clsGXSynchronizationReports.menmFields.DateCreated,
             "DateCreated", "", "")
            Return False
        End If
        Return True
    End Function
#End Region

#Region "  IsValidForDelete (CODE-05D)  "
    Protected Function IsValidForDeleteGen() As Boolean
        ' Verify that the row exists
        If Not prvGXSynchronizationReports.Exists(mstrSynchronizationReportID) Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, "", "", "")
            Return False
        End If
        Return True
    End Function
#End Region

#Region "  GetListKey (CODE-07A)  "
    Public Function GetListKey() As String
        ' Return the primary key as the list key.
        GetListKey = mstrSynchronizationReportID
    End Function
#End Region

#Region "  Clone (CODE-07C)  "
    Public Function Clone() As clsGXSynchronizationReports
        ' The copy shares the ReportData array with the original, so changing its bytes in place
        ' affects both; assigning a new array to either one does not.
        Return MemberwiseClone()
    End Function
#End Region

#Region "  Constructors (CODE-07D)  "
    ''' <summary>
    ''' Leaves both IDs empty, which the GUID length checks accept.
    ''' </summary>
    Public Sub New(ByVal bytReportData As Byte(), ByVal dtmDateCreated As Date)
        mbytReportData = bytReportData
        mdtmDateCreated = dtmDateCreated
    End Sub
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

    Public Function IsValidForInsert() As Boolean
        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If
        Return True
    End Function

    Public Function IsValidForUpdate() As Boolean
        If Not IsValidForInsertUpdateGen() Then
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

End Class

''' <summary>
''' Holds one link between a report filter value and an enterprise, identified by the pair of both,
''' and checks it before it is written or removed. The string setters turn Nothing into an empty
''' string and trim it, while the constructor stores both values directly. IsValidForInsertUpdateGen
''' checks, in order, the row ID format, the filter value against mgrGXStatic, the enterprise ID's
''' format and presence, and finally that prvGXEnterprises yields an enterprise for it. Delete asks
''' prvGXReportFilterEnterprises whether the pair exists.
''' </summary>
Friend Class clsGXReportFilterEnterprises

    Protected mstrRowID As String = String.Empty
    Protected mintReportFilter As Integer
    Protected mstrEnterpriseID As String = String.Empty

    Friend Enum menmFields

        RowID = 644
        ReportFilter = 645
        EnterpriseID = 646

    End Enum

    Public Property RowID As String
        Get
            Return mstrRowID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = value.Trim
            End If
        End Set
    End Property

    Public Property ReportFilter As Integer
        Get
            Return mintReportFilter
        End Get

        Set(value As Integer)
            mintReportFilter = value
        End Set
    End Property

    Public Property EnterpriseID As String
        Get
            Return mstrEnterpriseID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrEnterpriseID = String.Empty
            Else
                mstrEnterpriseID = value.Trim
            End If
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean


        If (Len(mstrRowID) <> 0 And (Len(mstrRowID) <> 36)) Then
            SetError(-1175107497, menmFields.RowID, "RowID", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf (Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.EnterpriseListType, mintReportFilter)) Then
            SetError(-1443298289, menmFields.ReportFilter, "ReportFilter", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf (Len(mstrEnterpriseID) <> 0 And (Len(mstrEnterpriseID) <> 36)) Then
            SetError(-1175107497, menmFields.EnterpriseID, "EnterpriseID", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf mstrEnterpriseID = String.Empty Then
            SetError(1067296858, menmFields.EnterpriseID, "EnterpriseID", "", "")
            IsValidForInsertUpdateGen = False
        Else

            ' The lookup runs only after the format and emptiness checks pass, so a well-formed
            ' 36-character ID that yields no enterprise fails here.
            If GetEnterprise() Is Nothing Then
                SetError(888933933, menmFields.EnterpriseID, "EnterpriseID", "", "")
                IsValidForInsertUpdateGen = False
            Else

                Return True
            End If
        End If

    End Function

    Protected Function IsValidForDeleteGen() As Boolean


        If (Not prvGXReportFilterEnterprises.Exists(mintReportFilter, mstrEnterpriseID)) Then
            SetError(-1498521962, "", "", "")
            IsValidForDeleteGen = False
        Else


            Return True
        End If



    End Function


    Public Function GetEnterprise() As clsGXEnterprises
        ' Returns Nothing without a lookup when no ID is set.
        If mstrEnterpriseID = String.Empty Then
            Return Nothing
        Else
            Return prvGXEnterprises.GetByKey(mstrEnterpriseID)
        End If
    End Function

    ''' <summary>
    ''' Joins both key parts with a comma, so filter 3 and ID "X" give "3,X", the same pair that
    ''' Exists checks in IsValidForDeleteGen.
    ''' </summary>
    Public Function GetListKey() As String
        Return CStr(mintReportFilter) & "," & mstrEnterpriseID
    End Function

    Public Function Clone() As clsGXReportFilterEnterprises
        Return CType(Me.MemberwiseClone, clsGXReportFilterEnterprises)
    End Function

    Public Sub New(
                    ByVal intReportFilter As Integer,
                    ByVal strEnterpriseID As String)

        mintReportFilter = intReportFilter
        mstrEnterpriseID = strEnterpriseID

    End Sub

    Public Sub New()

    End Sub

    Public Function IsValidForInsert() As Boolean


        If (Not IsValidForInsertUpdateGen()) Then
            Return False
        End If



        Return True
    End Function

    Public Function IsValidForUpdate() As Boolean


        If (Not IsValidForInsertUpdateGen()) Then
            Return False
        End If



        Return True
    End Function

    Public Function IsValidForDelete() As Boolean


        If (Not IsValidForDeleteGen()) Then
            Return False
        End If


        Return True

    End Function


End Class

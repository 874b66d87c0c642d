Friend Class clsGXEmployeeRL1Numbers

    '  constructors
    Public Sub New(ByVal strEmployeeID As String, ByVal intIndex As Integer, ByVal strRL1Number As String)
        ' Assigns fields directly, skipping the setters' trimming; only a Nothing RL1 number is
        ' mapped to an empty string.
        mstrEmployeeID = strEmployeeID
        mintIndex = intIndex
        If strRL1Number Is Nothing Then
            mstrRL1Number = String.Empty
        Else
            mstrRL1Number = strRL1Number
        End If
    End Sub

    Public Sub New()
    End Sub

    '  property-accessed member variables
    Protected mstrRowID As String = String.Empty
    Protected mstrEmployeeID As String = String.Empty
    Protected mintIndex As Integer
    Protected mstrRL1Number As String = String.Empty

    '  properties for user-input members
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

    Public Property EmployeeID() As String
        Get
            Return mstrEmployeeID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrEmployeeID = String.Empty
            Else
                mstrEmployeeID = Value.Trim
            End If
        End Set
    End Property

    Public Property Index() As Integer
        Get
            Return mintIndex
        End Get
        Set(ByVal Value As Integer)
            mintIndex = Value
        End Set
    End Property

    Public Property RL1Number() As String
        Get
            Return mstrRL1Number
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrRL1Number = String.Empty
            Else
                mstrRL1Number = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Validate runs first, so an employee on the QC tax table gets the exact-length message rather
    ''' than the generic min or max one.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean
        If Not Validate() Then Return False
        If Not IsValidForInsertUpdateGen() Then Return False
        Return True
    End Function

    Public Function IsValidForUpdate() As Boolean
        If Not Validate() Then Return False
        If Not IsValidForInsertUpdateGen() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Field rules are not checked on delete; only the existence check applies.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean
        'if field validations fail, the record is not deleted
        If Not IsValidForDeleteGen() Then Return False
        Return True
    End Function

    Private Function Validate() As Boolean
        'for each rule violated, a message is added to the error table

        If Not CheckRL1Number() Then Return False

        Return True
    End Function

    Private Function CheckRL1Number() As Boolean
        ' Only employees on the QC tax table are checked here. A missing employee passes because
        ' IsValidForInsertUpdateGen reports it.
        If GetEmployee() Is Nothing OrElse GetEmployee.TaxTable <> "QC" Then
            Return True
        End If
        ' An empty number passes here but still fails the minimum-length check in
        ' IsValidForInsertUpdateGen, which applies to every tax table.
        If Me.RL1Number.Length = 0 Then
            Return True
        End If
        If Me.RL1Number.Length <> 9 Then
            glbError.SetError(utlMsgBase.Setup.ErPaRL1NumberInvalid, _
                              clsGXEmployeeRL1Numbers.menmFields.RL1Number)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Checks stop at the first violation, so glbError receives at most one error per call.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        '  check for a valid length in the RowID 
        If Len(mstrRowID) > 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, _
                              clsGXEmployeeRL1Numbers.menmFields.RowID, _
                              "RowID")
            Return False
        End If

        '  check for a valid length in the EmployeeID 
        If Len(mstrEmployeeID) > 0 And Len(mstrEmployeeID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, _
                              clsGXEmployeeRL1Numbers.menmFields.EmployeeID, _
                              "EmployeeID")
            Return False
        End If

        '  check for a required value in the EmployeeID
        If mstrEmployeeID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, _
                              clsGXEmployeeRL1Numbers.menmFields.EmployeeID, _
                              "EmployeeID")
            Return False
        End If

        '  check for a foreign key violation in the EmployeeID
        If GetEmployee() Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, _
                              clsGXEmployeeRL1Numbers.menmFields.EmployeeID, _
                              "EmployeeID")
            Return False
        End If

        '  check for a value outside the valid range in the Index
        If mintIndex < mcintIndexMinValue Or mintIndex > mcintIndexMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, _
                              clsGXEmployeeRL1Numbers.menmFields.Index, _
                              "Index", _
                              mcintIndexMinValue.ToString, _
                              mcintIndexMaxValue.ToString)
            Return False
        End If

        '  check for a valid length in the RL1Number
        If Len(mstrRL1Number) > mcintRL1NumberMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                              clsGXEmployeeRL1Numbers.menmFields.RL1Number, _
                              "RL1Number")
            Return False
        End If

        '  check for a valid length in the RL1Number
        If Len(mstrRL1Number) < mcintRL1NumberMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                              clsGXEmployeeRL1Numbers.menmFields.RL1Number, _
                              "RL1Number")
            Return False
        End If

        Return True
    End Function

    Protected Function IsValidForDeleteGen() As Boolean
        '  check for a foreign key reference in the clsGXEmployeeRL1Numbers table from the clsGXEmployeeRL1Numbers table
        If Not prvGXEmployeeRL1Numbers.Exists(mstrEmployeeID, mintIndex) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
            Return False
        End If

        Return True
    End Function

    '  functions to return parent and child objects
    Public Function GetEmployee() As clsGXEmployees
        'returns the object referenced by the foreign key EmployeeID 
        If mstrEmployeeID = String.Empty Then
            Return Nothing
        Else
            Return prvGXEmployees.GetByKey(mstrEmployeeID)
        End If
    End Function

    '  any helper functions...
    Public Function GetListKey() As String
        'used to generate keys for collections
        Return mstrEmployeeID & "," & mintIndex
    End Function

    ''' <summary>
    ''' All fields are strings or an integer, so the shallow copy shares nothing that can change.
    ''' </summary>
    Public Function Clone() As clsGXEmployeeRL1Numbers
        '  used to clone from the current object
        Return CType(MemberwiseClone(), clsGXEmployeeRL1Numbers)
    End Function

    ''' <summary>
    ''' Passed to glbError.SetError to identify the failing field.
    ''' </summary>
    Friend Enum menmFields As Integer
        RowID = 336
        EmployeeID = 337
        Index = 338
        RL1Number = 339
    End Enum

    Friend Const mcintIndexMinValue As Integer = 0
    ''' <summary>
    ''' Index must be from 0 to 99999999 inclusive.
    ''' </summary>
    Friend Const mcintIndexMaxValue As Integer = 99999999
    ''' <summary>
    ''' Minimum and maximum are both 9, so RL1Number must be exactly 9 characters.
    ''' </summary>
    Friend Const mcintRL1NumberMinLength As Integer = 9
    Friend Const mcintRL1NumberMaxLength As Integer = 9
End Class

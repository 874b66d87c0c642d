' Holds one commodity record with trimmed text fields and an active flag, and validates it before
' it is inserted, updated or deleted, reporting each failure through glbError. Insert and update
' share one chain of checks: ID lengths, Description and QuantityLabel lengths, then Description
' uniqueness through prvGXCommodities. Delete checks that the commodity exists and that no
' transaction-commodity or benchmarking-settings row refers to it. Each chain stops at its first
' failure, so only one error is set per call.
Imports System.Data.SqlServerCe
Namespace AEDB
Friend Class clsGXCommodities

  ''' <summary>
  ''' These values are passed as the field argument of glbError.SetError, so a caller can tell which
  ''' field failed.
  ''' </summary>
  Friend Enum menmFields As Integer
    RowID = 259
    CommodityID = 260
    Description = 261
    QuantityLabel = 262
    IsActive = 263
  End Enum

#Region " Members "

  'Unique identifier that can be used with the SQL Compact Merge Replication feature
  Protected mstrRowID As String = String.Empty

  'UUID
  Protected mstrCommodityID As String = String.Empty

  'varchar(50)
  Protected mstrDescription As String = String.Empty

  'varchar(10)
  Protected mstrQuantityLabel As String = String.Empty

  'bit
  Protected mblnIsActive As Boolean 'Bool

#End Region

#Region " Property procedures "

  Public Property RowID() As String
    Get
      Return mstrRowID
    End Get
    Set(ByVal Value As String)
      ' Nothing becomes an empty string and any other value is trimmed, so " Wheat " is stored as
      ' "Wheat".
      If Value Is Nothing Then mstrRowID = String.Empty Else mstrRowID = Value.Trim
    End Set
  End Property

  Public Property CommodityID() As String
    Get
      Return mstrCommodityID
    End Get
    Set(ByVal Value As String)
      If Value Is Nothing Then mstrCommodityID = String.Empty Else mstrCommodityID = Value.Trim
    End Set
  End Property

  Public Property Description() As String
    Get
      Return mstrDescription
    End Get
    Set(ByVal Value As String)
      If Value Is Nothing Then mstrDescription = String.Empty Else mstrDescription = Value.Trim
    End Set
  End Property

  Public Property QuantityLabel() As String
    Get
      Return mstrQuantityLabel
    End Get
    Set(ByVal Value As String)
      If Value Is Nothing Then mstrQuantityLabel = String.Empty Else mstrQuantityLabel = Value.Trim
    End Set
  End Property

  Public Property IsActive() As Boolean
    Get
      Return mblnIsActive
    End Get
    Set(ByVal Value As Boolean)
      mblnIsActive = Value
    End Set
  End Property

#End Region

#Region " Validation procedures "

  Friend Const mcintDescriptionMinLength As Integer = 1
  Friend Const mcintDescriptionMaxLength As Integer = 50

  Friend Const mcintQuantityLabelMinLength As Integer = 0
  Friend Const mcintQuantityLabelMaxLength As Integer = 10

  Public Function IsValidForInsertUpdateGen() As Boolean
    Dim objExisting As clsGXCommodities

    ' An empty RowID passes, and so does one of exactly 36 characters. A 32-character value fails
    ' with 4754.
    If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
      glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
      Return False
    End If

    If (Len(mstrCommodityID) <> 0) And (Len(mstrCommodityID) <> 36) Then
      glbError.SetError(4754, menmFields.CommodityID, "CommodityID", "", "")
      Return False
    End If

    ' Description must be 1 to 50 characters, so an empty Description fails here with 4751.
    If Len(mstrDescription) > mcintDescriptionMaxLength Then
      glbError.SetError(3014, menmFields.Description, "Description", "", "")
      Return False
    ElseIf Len(mstrDescription) < mcintDescriptionMinLength Then
      glbError.SetError(4751, menmFields.Description, "Description", "", "")
      Return False
    End If

    If Len(mstrQuantityLabel) > mcintQuantityLabelMaxLength Then
      glbError.SetError(3014, menmFields.QuantityLabel, "QuantityLabel", "", "")
      Return False
    ElseIf Len(mstrQuantityLabel) < mcintQuantityLabelMinLength Then
      glbError.SetError(4751, menmFields.QuantityLabel, "QuantityLabel", "", "")
      Return False
    End If

    ' A match with the same RowID is the record itself, which lets an update keep its Description.
    ' A new record with an empty RowID conflicts with any existing match.
    objExisting = prvGXCommodities.GetByDescription(mstrDescription)
    If (Not objExisting Is Nothing) AndAlso objExisting.RowID <> mstrRowID Then
      glbError.SetError(4876, menmFields.Description, "Description", "", "")
      Return False
    End If

    Return True
  End Function

  Protected Function IsValidForDeleteGen() As Boolean
    ' The checks run in this order: existence (3017), then transaction commodities, then
    ' benchmarking settings. The 3016 error carries the description of the first table found
    ' referencing the commodity.
    If Not prvGXCommodities.Exists(mstrCommodityID) Then
      glbError.SetError(3017, "", "", "")
      Return False
    End If

    If prvGXTransactionCommodities.CountByCommodityID(mstrCommodityID) > 0 Then
      glbError.SetError(3016, menmFields.CommodityID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionCommodities), "", "")
      Return False
    End If
    If prvGXBenchmarkingSettings.CountByCostOfProductionCommodityID(mstrCommodityID) > 0 Then
      glbError.SetError(3016, menmFields.CommodityID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.BenchmarkingSettings), "", "")
      Return False
    End If

    Return True
  End Function

  Public Function GetListKey() As String
    ' Records are keyed in lists by CommodityID, not RowID.
    Return mstrCommodityID
  End Function

#End Region

#Region " Cloning "

  Public Function Clone() As clsGXCommodities
    ' The copy is shallow, but every field is a String or a Boolean, so changing a property on the
    ' clone does not change the original.
    Return DirectCast(Me.MemberwiseClone(), clsGXCommodities)
  End Function

#End Region

#Region " Constructors "

  ' constructor that allows you to initialize all mandatory fields
  Public Sub New( _
      ByVal strDescription As String, _
      ByVal strQuantityLabel As String, _
      ByVal blnIsActive As Boolean)

    Me.New()

    ' These assignments bypass the property setters, so the values are not trimmed and Nothing is
    ' kept as it is.
    mstrDescription = strDescription
    mstrQuantityLabel = strQuantityLabel
    mblnIsActive = blnIsActive

  End Sub

  ' default constructor
  Public Sub New()

  End Sub

#End Region

#Region " IsValidForInsert "

  Public Function IsValidForInsert() As Boolean
    Dim intErrorCode As Integer
    If Not IsValidForInsertUpdateGen() Then
      intErrorCode = glbError.ErrorCode

      ' Two Description failures are remapped to more specific codes: a duplicate becomes 3186 and
      ' an empty value becomes 3187. Any other error keeps the code set by
      ' IsValidForInsertUpdateGen.
      If (intErrorCode = 4876) AndAlso (glbError.ErrorField = menmFields.Description) Then
        glbError.SetError(3186, menmFields.Description, "", "", "")
      ElseIf (intErrorCode = 4751) AndAlso (glbError.ErrorField = menmFields.Description) Then
        glbError.SetError(3187, menmFields.Description, "", "", "")
      End If

      Return False
    End If

    Return True
  End Function

#End Region

#Region " IsValidForUpdate "

  Public Function IsValidForUpdate() As Boolean
    ' Updates follow exactly the insert rules, including the error remapping.
    Return IsValidForInsert()
  End Function

#End Region

#Region " IsValidForDelete "

  Public Function IsValidForDelete() As Boolean
    ' Delete validation adds nothing beyond the generated checks.
    If Not IsValidForDeleteGen() Then
      Return False
    End If

    Return True
  End Function

#End Region

End Class
End Namespace

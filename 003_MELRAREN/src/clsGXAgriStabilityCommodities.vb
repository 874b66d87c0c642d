''' <summary>
''' Holds one commodity definition, made up of a commodity type, a description and an optional short
''' code, and checks it before insert, update or delete. Insert and update first run
''' IsValidForInsertUpdateGen, which checks the GUID lengths, the type against a static list, the
''' string lengths, and a uniqueness lookup on type, description and code. They then run
''' CheckTypeDescriptionAndCode, which applies the uniqueness rule again using counts. Delete is
''' refused while any transaction detail, planted-acres or unharvested-acres record still refers to
''' the commodity. Errors are recorded through glbError, and the first failure ends validation.
''' </summary>
Friend Class clsGXAgriStabilityCommodities
   Protected mstrRowID As String = String.Empty
   Protected mstrAgriStabilityCommodityID As String = String.Empty
   ''' <summary>
   ''' Integer code that must exist in the AgriStabilityCommodityType static list; its setter stores
   ''' the value unchanged.
   ''' </summary>
   Protected mintCommodityType As Integer
   Protected mstrDescription As String = String.Empty
   Protected mstrAgriStabilityCode As String = String.Empty

   ''' <summary>
   ''' Field codes for glbError count up from 40, so Description is 43 and AgriStabilityCode is 44.
   ''' </summary>
   Friend Enum menmFields
      RowID = 40
      AgriStabilityCommodityID
      CommodityType
      Description
      AgriStabilityCode
   End Enum

   Public Property RowID() As String
      Get
         Return mstrRowID
      End Get
      Set
         If Value Is Nothing Then
            mstrRowID = String.Empty
         Else
            mstrRowID = Value.Trim()
         End If
      End Set
   End Property

   Public Property AgriStabilityCommodityID() As String
      Get
         Return mstrAgriStabilityCommodityID
      End Get
      Set
         If Value Is Nothing Then
            mstrAgriStabilityCommodityID = String.Empty
         Else
            mstrAgriStabilityCommodityID = Value.Trim()
         End If
      End Set
   End Property

   Public Property CommodityType() As Integer
      Get
         Return mintCommodityType
      End Get
      Set
         mintCommodityType = Value
      End Set
   End Property

   Public Property Description() As String
      Get
         Return mstrDescription
      End Get
      Set
         If Value Is Nothing Then
            mstrDescription = String.Empty
         Else
            mstrDescription = Value.Trim()
         End If
      End Set
   End Property

   Public Property AgriStabilityCode() As String
      Get
         Return mstrAgriStabilityCode
      End Get
      Set
         If Value Is Nothing Then
            mstrAgriStabilityCode = String.Empty
         Else
            mstrAgriStabilityCode = Value.Trim()
         End If
      End Set
   End Property

   ''' <summary>
   ''' After trimming, Description must be 1 to 300 characters long and the code at most 10.
   ''' </summary>
   Friend Const mcintDescriptionMinLength As Integer = 1
   Friend Const mcintDescriptionMaxLength As Integer = 300
   Friend Const mcintAgriStabilityCodeMinLength As Integer = 0
   Friend Const mcintAgriStabilityCodeMaxLength As Integer = 10

   Public Function IsValidForInsertUpdateGen() As Boolean

      Dim oTemp As clsGXAgriStabilityCommodities = Nothing

      If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID")
         Return False
      End If

      If Len(mstrAgriStabilityCommodityID) <> 0 And Len(mstrAgriStabilityCommodityID) <> 36 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AgriStabilityCommodityID, "AgriStabilityCommodityID")
         Return False
      End If

      ' The type is valid only if mgrGXStatic reports it in the AgriStabilityCommodityType list;
      ' an unset type is 0 and passes only if 0 is in that list.
      If Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.AgriStabilityCommodityType, mintCommodityType) Then
         Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.CommodityType, "CommodityType")
         Return False
      End If

      ' Length is measured after the setter's trim, so a description of only spaces is empty and
      ' fails as too small.
      If Len(mstrDescription) > mcintDescriptionMaxLength Then
         Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description")
         Return False
      ElseIf Len(mstrDescription) < 1 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Description, "Description")
         Return False
      End If

      If Len(mstrAgriStabilityCode) > mcintAgriStabilityCodeMaxLength Then
         Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.AgriStabilityCode, "AgriStabilityCode")
         Return False
      ElseIf Len(mstrAgriStabilityCode) < 0 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.AgriStabilityCode, "AgriStabilityCode")
         Return False
      End If

      ' Type, description and code together must be unique. A found record conflicts only when its
      ' RowID differs from this one's, so editing a row that matches itself passes.
      oTemp = prvGXAgriStabilityCommodities.GetByCommodityTypeDescriptionAgriStabilityCode(mintCommodityType, mstrDescription, mstrAgriStabilityCode)
      If oTemp IsNot Nothing AndAlso oTemp.RowID <> mstrRowID Then
         Call glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.CommodityType, "CommodityType, Description, AgriStabilityCode")
         Return False
      End If

      Return True

   End Function

   ''' <summary>
   ''' Checks run in order: the commodity must exist, and then it must be unused by transaction
   ''' details, planted acres and unharvested acres. The first table still using it is the one named
   ''' in the error.
   ''' </summary>
   Protected Function IsValidForDeleteGen() As Boolean

      If Not prvGXAgriStabilityCommodities.Exists(mstrAgriStabilityCommodityID) Then
         Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
         Return False
      End If

      If prvGXTransactionDetails.CountByAgriStabilityCommodityID(mstrAgriStabilityCommodityID) > 0 Then
         ' The error carries the table's description from mgrDbCommon, so the message names which
         ' data still uses the commodity.
         Call glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.AgriStabilityCommodityID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails))
         Return False
      End If

      If prvGXAgriStabilityAcresPlanted.CountByAgriStabilityCommodityID(mstrAgriStabilityCommodityID) > 0 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.AgriStabilityCommodityID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityAcresPlanted))
         Return False
      End If

      If prvGXAgriStabilityAcresUnharvested.CountByAgriStabilityCommodityID(mstrAgriStabilityCommodityID) > 0 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.AgriStabilityCommodityID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityAcresUnharvested))
         Return False
      End If

      Return True

   End Function

   Public Function GetListKey() As String

      Return mstrAgriStabilityCommodityID

   End Function

   Public Function Clone() As clsGXAgriStabilityCommodities

      Return CType(MemberwiseClone(), clsGXAgriStabilityCommodities)

   End Function

   ''' <summary>
   ''' The code defaults to an empty string when omitted. Fields are set directly, so no trimming or
   ''' null mapping happens, and RowID and AgriStabilityCommodityID stay empty.
   ''' </summary>
   Public Sub New(ByVal intCommodityType As Integer, ByVal strDescription As String, Optional ByVal strAgriStabilityCode As String = "")

      mintCommodityType = intCommodityType
      mstrDescription = strDescription
      mstrAgriStabilityCode = strAgriStabilityCode

   End Sub

   Public Sub New()
      ' Used for New objects, while the above constructor is used to re-create existing objects.

   End Sub

   ''' <summary>
   ''' Joins code and description with " - ", so code "AB1" and description "Wheat" give "AB1 -
   ''' Wheat"; with an empty code the result starts with " - ".
   ''' </summary>
   Public ReadOnly Property CodeDescriptionString() As String
      Get
         Return AgriStabilityCode & " - " & Description
      End Get
   End Property

   ''' <summary>
   ''' The count-based check runs only after every field check passes, so it always sees a valid
   ''' type and trimmed strings.
   ''' </summary>
   Public Function IsValidForInsert() As Boolean

      If Not IsValidForInsertUpdateGen() Then
         Return False
      ElseIf Not CheckTypeDescriptionAndCode() Then
         Return False
      End If

      Return True

   End Function

   Public Function IsValidForUpdate() As Boolean

      If Not IsValidForInsertUpdateGen() Then
         Return False
      ElseIf Not CheckTypeDescriptionAndCode() Then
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
   ''' Counts other commodities with the same type, description and code. A record with no
   ''' AgriStabilityCommodityID yet is compared with all rows, while a saved one excludes itself by
   ''' that ID, so any count above zero means a duplicate.
   ''' </summary>
   Private Function CheckTypeDescriptionAndCode() As Boolean

      Dim lngCount As Integer

      If AgriStabilityCommodityID = String.Empty Then
         lngCount = prvGXAgriStabilityCommodities.GetCountByTypeDescriptionAndCode(CommodityType, Description, AgriStabilityCode)
      Else
         lngCount = prvGXAgriStabilityCommodities.GetCountByTypeDescriptionAndCodeExcludeID(CommodityType, Description, AgriStabilityCode, AgriStabilityCommodityID)
      End If

      If lngCount > 0 Then
         ' Unlike the earlier checks, this error passes only the Description field code and no
         ' field-name text.
         Call glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.Description)
         Return False
      Else
         Return True
      End If

   End Function
End Class

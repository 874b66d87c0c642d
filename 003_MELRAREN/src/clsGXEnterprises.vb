' Represents one enterprise record and supplies it to picker controls through IAEPickerData, with
' validation that callers run before insert, update or delete. IsValidForInsert first requires a
' non-empty name and then runs the general field checks. It also rewrites a duplicate-name error
' into an enterprise-specific message, and IsValidForUpdate reuses the same path. Deletion is
' refused when the record is absent or still referenced by report filter rows or enterprise split
' rows. Each failure is reported through glbError with the field's menmFields code and stops any
' further checks.
Option Strict On
Option Explicit On

Imports GARDENIA

Friend Class clsGXEnterprises
	Implements IAEPickerData

       Protected mstrRowID As String = String.Empty
       ''' <summary>
       ''' This is the key for the record: GetListKey, AEToListItem and the delete-time existence
       ''' and reference checks all use it rather than RowID.
       ''' </summary>
       Protected mstrEnterpriseID As String = String.Empty
       Protected mstrDescription As String = String.Empty
       Protected mstrNotes As String = String.Empty
       Protected mblnIsActive As Boolean

       Friend Enum menmFields As Integer
           'Note: Value must be unique across all tables. In additions, value must not have been used in the past
           RowID = 375
           EnterpriseID = 376
           Description = 377
           Notes = 378
           IsActive = 379
       End Enum

       Public Property RowID() As String Implements GARDENIA.IAEPickerData.RowID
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

       Public Property EnterpriseID() As String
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

       Public Property Description() As String
           Get
               Return mstrDescription
           End Get
           Set(value As String)
               ' Description is trimmed before storage, so "  Barley " is kept as "Barley" (6
               ' characters). The length limits and the duplicate lookup both see the trimmed
               ' text.
               If value Is Nothing Then
                   mstrDescription = String.Empty
               Else
                   mstrDescription = value.Trim
               End If
           End Set
       End Property

       ''' <summary>
       ''' These are inclusive length bounds for the trimmed description: 1 to 50 characters.
       ''' </summary>
       Friend Const mcintDescriptionMinLength As Integer = 1
       Friend Const mcintDescriptionMaxLength As Integer = 50

       Public Property Notes() As String
           Get
               Return mstrNotes
           End Get
           Set(value As String)
               If value Is Nothing Then
                   mstrNotes = String.Empty
               Else
                   mstrNotes = value.Trim
               End If
           End Set
       End Property

       Friend Const mcintNotesMinLength As Integer = 0
       Friend Const mcintNotesMaxLength As Integer = 1000

       Public Property IsActive() As Boolean
           Get
               Return mblnIsActive
           End Get
           Set(value As Boolean)
               mblnIsActive = value
           End Set
       End Property

       Public Function IsValidForInsertUpdateGen() As Boolean
           Dim clsExistingObject As clsGXEnterprises

           clsExistingObject = Nothing

           ' An empty RowID passes, as for a record not yet stored. A non-empty one must have
           ' exactly the GUID length, and EnterpriseID below follows the same rule.
           If Len(mstrRowID) <> 0 And Len(mstrRowID) <> glbConstants.cintGUIDLength Then
               glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID")
               Return False
           End If

           If Len(mstrEnterpriseID) <> 0 And Len(mstrEnterpriseID) <> glbConstants.cintGUIDLength Then
               glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.EnterpriseID, "EnterpriseID")
               Return False
           End If

           ' The too-small branch fires only for an empty description. IsValidForInsert reports
           ' that case first through CheckEnterpriseName, so this branch is reached only when this
           ' method is called directly.
           If Len(mstrDescription) > mcintDescriptionMaxLength Then
               glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description")
               Return False
           ElseIf Len(mstrDescription) < mcintDescriptionMinLength Then
               glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Description, "Description")
               Return False
           End If

           If Len(mstrNotes) > mcintNotesMaxLength Then
               glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Notes, "Notes")
               Return False
           ElseIf Len(mstrNotes) < mcintNotesMinLength Then
               glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Notes, "Notes")
               Return False
           End If

           ' Looks up any stored enterprise with the same trimmed description, to keep names
           ' unique.
           clsExistingObject = prvGXEnterprises.GetByDescription(mstrDescription)
           ' On update the match is the record itself and the RowIDs are equal, so keeping the
           ' same name passes. A new record with an empty RowID fails on any match whose RowID is
           ' set.
           If clsExistingObject IsNot Nothing Then
               'If the existing record is not the same as the current ID then show the duplicate error message
               If clsExistingObject.RowID <> mstrRowID Then
                   glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.Description, "Description")
                   Return False
               End If
           End If

           Return True
       End Function

       Protected Function IsValidForDeleteGen() As Boolean
           ''' <summary>
           ''' The passed-in record can't be deleted due to its being referenced by rows in referencing tables.
           ''' </summary>
           If prvGXEnterprises.Exists(mstrEnterpriseID) = False Then
               glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
               Return False
           Else
               '''
               ''' If record is indeed in the database, check if no child in any referencing table is referencing it
               ''' and throw error GS1012 accordingly
               '''               
               If prvGXReportFilterEnterprises.CountByEnterpriseID(mstrEnterpriseID) > 0 Then
                   glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.EnterpriseID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.ReportFilterEnterprises))
                   Return False
               End If
               If prvGXEnterpriseSplits.CountByEnterpriseID(mstrEnterpriseID) > 0 Then
                   glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.EnterpriseID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.EnterpriseSplits))
                   Return False
               End If

           End If
           Return True
       End Function

       Public Function GetListKey() As String Implements GARDENIA.IAEPickerData.GetListKey
           ' Picker lists key enterprises by EnterpriseID, the same value AEToListItem pairs with
           ' the description.
           Return mstrEnterpriseID
       End Function

       Public Function Clone() As clsGXEnterprises
           ' This is a shallow copy. Every field is a string or a Boolean, so setting properties
           ' on the copy does not change the original.
           Return CType(Me.MemberwiseClone, clsGXEnterprises)
       End Function

       Sub New(ByVal strDescription As String, ByVal strNotes As String, ByVal blnIsActive As Boolean)
           ' Fields are assigned directly, skipping the trimming done by the setters. RowID and
           ' EnterpriseID stay empty.
           mstrDescription = strDescription
           mstrNotes = strNotes
           mblnIsActive = blnIsActive
       End Sub

       Sub New()
           ' DO NOT DELETE
       End Sub

       Public Function IsValidForInsert() As Boolean Implements GARDENIA.IAEPickerData.IsValidForInsert
           ' Checking the name first gives an empty name the ErEnName message instead of the
           ' generic too-small error.
           If CheckEnterpriseName() = False Then
               Return False
           End If

           If IsValidForInsertUpdateGen() = False Then
               ' glbError still holds the code and field set by IsValidForInsertUpdateGen. Only a
               ' duplicate on Description is replaced, and any other error is left as it was.
               Select Case glbError.ErrorCode
                   Case utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord
                       If glbError.ErrorField = menmFields.Description Then    'Enterprise Name can not be duplicated
                           glbError.SetError(utlMsgBase.Enterprise.EnterpriseDescriptionMustBeUnique)
                       End If
               End Select

               Return False
           End If

           Return True
       End Function

       Public Function IsValidForUpdate() As Boolean Implements GARDENIA.IAEPickerData.IsValidForUpdate
           ' Update applies exactly the insert rules. The duplicate check tolerates the record's
           ' own name because it compares RowIDs.
           Return IsValidForInsert()
       End Function

       Public Function IsValidForDelete() As Boolean Implements GARDENIA.IAEPickerData.IsValidForDelete
           If IsValidForDeleteGen() = False Then
               Return False
           End If
           Return True
       End Function

       ''' <summary>
       ''' Checks that the enterprise name is not empty.
       ''' </summary>
       ''' <returns></returns>
       ''' <remarks></remarks>
       Public Function CheckEnterpriseName() As Boolean
           ' The comparison reads through the property, so it uses the trimmed value. A name made
           ' only of spaces was stored as empty and fails here.
           If Description = String.Empty Then
               glbError.SetError(utlMsgBase.Business.ErEnName, menmFields.Description)
               Return False
           Else
               Return True
           End If
       End Function

       ''' <summary>
       ''' Converts to a string list item.
       ''' </summary>
       ''' <returns></returns>
       ''' <remarks></remarks>
       Function AEToListItem() As GARDENIA.AEListItemString Implements GARDENIA.IAEPickerData.AEToListItem
           ' Builds the picker entry from EnterpriseID and Description, keyed the same way as
           ' GetListKey.
           Return New GARDENIA.AEListItemString(EnterpriseID, Description)
       End Function
   End Class

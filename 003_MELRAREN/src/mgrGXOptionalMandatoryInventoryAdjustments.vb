''' <summary>
''' Reads and saves optional and mandatory inventory adjustments through
''' prvGXOptionalMandatoryInventoryAdjustments. GetByFiscalYearID passes straight through.
''' UpdateAdjustments opens a transaction, inserts items with an empty ID and updates the rest,
''' validating each one first. A failed check returns False before Commit is reached. Any exception
''' is recorded with glbError and also gives False, so True means the commit ran.
''' </summary>
Friend Class mgrGXOptionalMandatoryInventoryAdjustments

  Public Shared Function GetByFiscalYearID(strFiscalYearID As String) As clsGXOptionalMandatoryInventoryAdjustments
    Return prvGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(strFiscalYearID)
  End Function

  Public Shared Function UpdateAdjustments(lst As IEnumerable(Of clsGXOptionalMandatoryInventoryAdjustments)) As Boolean
    Try
      Using cnx As clsDbTransaction = glbConnections.Connection.CreateTransaction

        For Each obj As clsGXOptionalMandatoryInventoryAdjustments In lst
          If obj.OptionalMandatoryInventoryAdjustmentID.Length = 0 Then
            If obj.IsValidForInsert = False Then Return False
            prvGXOptionalMandatoryInventoryAdjustments.Insert(obj)
          Else
            If obj.IsValidForUpdate = False Then Return False
            prvGXOptionalMandatoryInventoryAdjustments.Update(obj)
          End If
        Next

        cnx.Commit()

      End Using
    Catch ex As Exception
      Call glbError.SetError(ex)
      Return False
    End Try
    Return True
  End Function

End Class

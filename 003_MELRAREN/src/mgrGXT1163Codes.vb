Class mgrGXT1163Codes
	''' <summary>Returns list of GXT1163Codes that have been modified to reflect the information in the database</summary>
	Public Overloads Shared Function GetListAll() As List(Of clsGXT1163Codes)

		Return prvGXT1163Codes.GetListAll
	End Function

	Public Shared Function GetListAllBuiltIn() As List(Of clsGXT1163Codes)

		' Built-in codes come from the static income and expense list, not from the database.
		Return prvGXT1163Codes.GetStaticListIncomeExpense
	End Function

	''' <summary>Returns object populated with an object from the database</summary>
	Public Overloads Shared Function GetByKey(strT1163CodeID As String) As clsGXT1163Codes

		Return prvGXT1163Codes.GetByKey(strT1163CodeID)
	End Function


	Public Overloads Shared Function GetByCode(intCode As Integer) As clsGXT1163Codes

		Return prvGXT1163Codes.GetByCode(intCode)
	End Function

	Public Overloads Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXT1163Codes)

		Return prvGXT1163Codes.GetDictionaryAll
	End Function

	Public Shared Function GetBuiltInByCode(intCode As Integer) As clsGXT1163Codes

		Return prvGXT1163Codes.GetBuiltInByCode(intCode)
	End Function

	''' <summary>Validates and inserts record for first time to the database</summary>
	Public Shared Function InsertT1163Code(ByRef obj As clsGXT1163Codes) As Boolean
		Try

			Using T = glbConnections.Connection.CreateTransaction

				' Validation runs after the transaction opens; returning False here leaves the
				' Using block without calling Commit.
				If Not obj.IsValidForInsert = True Then Return False

				prvGXT1163Codes.Insert(obj)

				' Commit comes last so that nothing is committed when Insert throws.
				T.Commit()

			End Using

		Catch ex As Exception

			' Any exception, from validation, Insert or Commit, is logged and reported as False,
			' the same result callers get from failed validation.
			glbError.SetError(ex, -1, "", "", "")

			Return False

		End Try

		' Reached only after Commit has run.
		Return True
	End Function

	''' <summary>Validates and updates existing record to the database</summary>
	Public Shared Function UpdateT1163Code(ByRef obj As clsGXT1163Codes) As Boolean
		Try

			Using T = glbConnections.Connection.CreateTransaction

				If Not obj.IsValidForUpdate = True Then Return False

				prvGXT1163Codes.Update(obj)

				T.Commit()

			End Using

		Catch ex As Exception

			glbError.SetError(ex, -1, "", "", "")

			Return False

		End Try

		Return True
	End Function

	''' <summary>Validates and deletes existing record from the database.</summary>
	Public Shared Function DeleteT1163Code(ByRef obj As clsGXT1163Codes) As Boolean
		Try

			Using T = glbConnections.Connection.CreateTransaction

				If Not obj.IsValidForDelete = True Then Return False

				prvGXT1163Codes.Delete(obj)

				T.Commit()

			End Using

		Catch ex As Exception

			glbError.SetError(ex, -1, "", "", "")

			Return False

		End Try

		Return True
	End Function

End Class

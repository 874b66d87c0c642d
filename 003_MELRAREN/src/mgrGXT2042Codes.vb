Class mgrGXT2042Codes
	''' <summary>Returns list of GXT2042Codes that have been modified to reflect the information in the database</summary>
	Public Overloads Shared Function GetListByAccountType(strAccountType As String) As List(Of clsGXT2042Codes)

		Return prvGXT2042Codes.GetListByAccountType(strAccountType)
	End Function

	Public Overloads Shared Function GetListBuiltInByAccountType(strAccountType As String) As List(Of clsGXT2042Codes)

		' Reads the built-in static list, not the database-modified list returned above.
		Return prvGXT2042Codes.GetStaticListByAccountType(strAccountType)
	End Function

	''' <summary>Returns object populated with an object from the database</summary>
	Public Overloads Shared Function GetByKey(strT2042CodeID As String) As clsGXT2042Codes

		Return prvGXT2042Codes.GetByKey(strT2042CodeID)
	End Function


	Public Overloads Shared Function GetByCode(intCode As Integer) As clsGXT2042Codes

		Return prvGXT2042Codes.GetByCode(intCode)
	End Function
	Public Shared Function GetBuiltInByCode(intCode As Integer) As clsGXT2042Codes

		Return prvGXT2042Codes.GetBuiltInByCode(intCode)
	End Function

	''' <summary>Validates and inserts record for first time to the database</summary>
	Public Shared Function InsertT2042Code(ByRef obj As clsGXT2042Codes) As Boolean
		Try

			Using T = glbConnections.Connection.CreateTransaction

				' Validation runs after the transaction opens; returning False here leaves the
				' Using block without calling Commit.
				If Not obj.IsValidForInsert = True Then Return False

				prvGXT2042Codes.Insert(obj)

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
	Public Shared Function UpdateT2042Code(ByRef obj As clsGXT2042Codes) As Boolean
		Try

			Using T = glbConnections.Connection.CreateTransaction

				If Not obj.IsValidForUpdate = True Then Return False

				prvGXT2042Codes.Update(obj)

				T.Commit()

			End Using

		Catch ex As Exception

			glbError.SetError(ex, -1, "", "", "")

			Return False

		End Try

		Return True
	End Function

	''' <summary>Validates and deletes existing record from the database.</summary>
	Public Shared Function DeleteT2042Code(ByRef obj As clsGXT2042Codes) As Boolean
		Try

			Using T = glbConnections.Connection.CreateTransaction

				If Not obj.IsValidForDelete = True Then Return False

				prvGXT2042Codes.Delete(obj)

				T.Commit()

			End Using

		Catch ex As Exception

			glbError.SetError(ex, -1, "", "", "")

			Return False

		End Try

		Return True
	End Function

End Class

' Passes deduction lookups straight through to prvGXDeductions and wraps each insert, update and
' delete in its own transaction from the shared connection. Every write validates first, calls
' prvGXDeductions and then commits. A failed validation returns False before Commit, and an
' exception is passed to SetError and returns False.
Imports System.Collections.Generic

Friend Class mgrGXDeductions
	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXDeductions)
		Return prvGXDeductions.GetDictionaryAll
	End Function
	Public Shared Function GetArrayListAll() As ArrayList
		Return prvGXDeductions.GetArrayListAll
	End Function
    Public Shared Function GetArrayListActive() As ArrayList
        Return prvGXDeductions.GetArrayListActive
    End Function
    Public Shared Function GetListActive() As List(Of clsGXDeductions)
        Return prvGXDeductions.GetListActive
    End Function
    Public Shared Function GetListAll() As List(Of clsGXDeductions)
        Return prvGXDeductions.GetListAll
    End Function
	Public Shared Function InsertDeduction(ByRef obj As clsGXDeductions, ByVal blnIsRemittance As Boolean, ByVal blnIsExpense As Boolean, ByVal blnIsIncome As Boolean) As Boolean
		Try
			Using T As clsDbTransaction = glbConnections.Connection.CreateTransaction
				' The remittance, expense and income flags are used only by validation; Insert
				' receives just the object.
				If Not obj.IsValidForInsert(blnIsRemittance, blnIsExpense, blnIsIncome) Then Return False
				prvGXDeductions.Insert(obj)
				T.Commit()
			End Using
		Catch ex As Exception
			SetError(ex)
			Return False
		End Try
		Return True
	End Function
	Public Shared Function UpdateDeduction(ByRef obj As clsGXDeductions, ByVal blnIsRemittance As Boolean, ByVal blnIsExpense As Boolean, ByVal blnIsIncome As Boolean) As Boolean
		Try
			Using T As clsDbTransaction = glbConnections.Connection.CreateTransaction
				' Takes the same three flags as insert, again used only by validation.
				If Not obj.IsValidForUpdate(blnIsRemittance, blnIsExpense, blnIsIncome) Then Return False
				prvGXDeductions.Update(obj)
				T.Commit()
			End Using
		Catch ex As Exception
			SetError(ex)
			Return False
		End Try
		Return True
	End Function
	Public Shared Function DeleteDeduction(ByRef obj As clsGXDeductions) As Boolean
		Try
			Using T As clsDbTransaction = glbConnections.Connection.CreateTransaction
				' Delete takes no flags, so IsValidForDelete alone gates it.
				If Not obj.IsValidForDelete Then Return False
				prvGXDeductions.Delete(obj)
				T.Commit()
			End Using
		Catch ex As Exception
			SetError(ex)
			Return False
		End Try
		Return True
	End Function
End Class

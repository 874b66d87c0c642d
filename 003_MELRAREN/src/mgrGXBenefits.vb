' Passes benefit lookups straight through to prvGXBenefits and wraps each insert, update and
' delete in its own transaction from the shared connection. Every write follows the same order:
' validate the object, call the matching prvGXBenefits method, then Commit. A failed validation
' returns False without reaching Commit, and an exception is passed to SetError and also returns
' False.
Imports System.Collections.Generic

Friend Class mgrGXBenefits
	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXBenefits)
		Return prvGXBenefits.GetDictionaryAll
	End Function
	Public Shared Function GetArrayListAll() As ArrayList
		Return prvGXBenefits.GetArrayListAll
	End Function
    Public Shared Function GetListActive() As List(Of clsGXBenefits)
        Return prvGXBenefits.GetListActive
    End Function
    Public Shared Function GetArrayListActive() As ArrayList
        Return prvGXBenefits.GetArrayListActive
    End Function
    Public Shared Function InsertBenefit(ByRef obj As clsGXBenefits, ByVal blnIsCashBenefit As Boolean) As Boolean
		Try
			Using T As clsDbTransaction = glbConnections.Connection.CreateTransaction
				' The cash-benefit flag is used only by validation; Insert receives just the
				' object.
				If Not obj.IsValidForInsert(blnIsCashBenefit) Then Return False
				prvGXBenefits.Insert(obj)
				T.Commit()
			End Using
		Catch ex As Exception
			SetError(ex)
			Return False
		End Try
		Return True
	End Function
	Public Shared Function UpdateBenefit(ByRef obj As clsGXBenefits, ByVal blnIsCashBenefit As Boolean) As Boolean
		Try
			Using T As clsDbTransaction = glbConnections.Connection.CreateTransaction
				If Not obj.IsValidForUpdate(blnIsCashBenefit) Then Return False
				prvGXBenefits.Update(obj)
				T.Commit()
			End Using
		Catch ex As Exception
			SetError(ex)
			Return False
		End Try
		Return True
	End Function
	Public Shared Function DeleteBenefit(ByRef obj As clsGXBenefits) As Boolean
		Try
			Using T As clsDbTransaction = glbConnections.Connection.CreateTransaction
				' Delete takes no flag, so IsValidForDelete alone decides whether the row may be
				' removed.
				If Not obj.IsValidForDelete Then Return False
				prvGXBenefits.Delete(obj)
				T.Commit()
			End Using
		Catch ex As Exception
			SetError(ex)
			Return False
		End Try
		Return True
	End Function
End Class

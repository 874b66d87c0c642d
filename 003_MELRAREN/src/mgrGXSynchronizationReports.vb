' Gives the rest of the application access to synchronization report records through
' prvGXSynchronizationReports: listing them for selection, inserting one inside a transaction, and
' fetching one by ID.
#Region "Imports"

Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports GARDENIA.Utils

#End Region

Friend Class mgrGXSynchronizationReports

#Region "Functions/Subs"


	Public Shared Function GetReportsAsListItems() As List(Of GARDENIA.AEListItemString)

		Dim arrItems As New List(Of GARDENIA.AEListItemString)
		For Each obj As clsGXSynchronizationReports In prvGXSynchronizationReports.GetListAll()
			' Each item pairs the report ID with its creation date in the current culture's short
			' date format.
			arrItems.Add(New GARDENIA.AEListItemString(obj.SynchronizationReportID, obj.DateCreated.ToString("d")))
		Next
		Return arrItems

	End Function

	''' <summary>
	''' Validation runs inside the transaction. If it fails or Insert throws, the Using ends without
	''' Commit and False is returned.
	''' </summary>
	Public Shared Function InsertSynchronizationReport(ByRef obj As clsGXSynchronizationReports) As Boolean

		Try
			Using conTrans = glbConnections.Connection.CreateTransaction

				If Not obj.IsValidForInsert Then Return False

				prvGXSynchronizationReports.Insert(obj)

				conTrans.Commit()
			End Using
		Catch ex As Exception
			glbError.SetError(ex, -1, "", "", "")
			Return False
		End Try

		Return True

	End Function

	Public Shared Function GetByKey(ByVal strID As String) As clsGXSynchronizationReports
		Return prvGXSynchronizationReports.GetByKey(strID)
	End Function


#End Region


End Class
